' Works out the cut lists and small-part counts for a glass wall's base channels and thresholds,
' then turns cut lists into bill-of-materials lines. calculateButtressThold walks the left and
' right panel runs and fills _B_Thold with threshold cuts. calculateBaseWallChannel walks the same
' runs and fills _W_Jamb with wall-channel cuts. Both add to the shared vinyl-bead and
' setting-block totals. calculateButtressThold sets switchto_BTH_L and switchto_BTH_R, and
' calculateBaseWallChannel reads them, so it must run second for those flags to steer it.
' setBomList later sums a list, formats each cut through instructionString_H, and passes one
' priced line to addBomItem.
Partial Module mAtlanticPartsCalc
    ''' <summary>
    ''' One piece to cut. cutMiterL and cutMiterR hold end marks such as "45H" or "45V", and an
    ''' empty string means that end gets no mark.
    ''' </summary>
    Public Structure cutInfo
        Public cutLen As Single
        Public cutMiterL As String
        Public cutMiterR As String
        Public cutCmt As String
    End Structure

    ''' <summary>
    ''' Threshold pieces added by calculateButtressThold, left run first and then right run, in
    ''' panel order.
    ''' </summary>
    Private _B_Thold As List(Of cutInfo)
    ''' <summary>
    ''' Wall-channel pieces added by calculateBaseWallChannel, with each panel's pieces added in a
    ''' fixed order.
    ''' </summary>
    Private _W_Jamb As List(Of cutInfo)
    ''' <summary>
    ''' Bead length for 3/16 glass (thickness 0.1875). Only the matching counter grows, so any other
    ''' thickness adds no bead at all.
    ''' </summary>
    Private vinyl_V36 As Integer
    Private vinyl_V14 As Integer
    ''' <summary>
    ''' Starts with 8 from calcScrews, plus 2 per non-zero seat or rise on a wall-channel side and 2
    ''' per beauty bar.
    ''' </summary>
    Private screws As Integer
    ''' <summary>
    ''' Setting blocks, added two at a time for each horizontal threshold or channel piece and for
    ''' notch or buttress panels on a side with no base.
    ''' </summary>
    Private settingBlock_18 As Integer
    ''' <summary>
    ''' Set once a wall-channel left run reaches a buttress panel that takes a threshold, so the
    ''' buttress panels after it also take thresholds. A notch panel clears it again.
    ''' </summary>
    Private switchto_BTH_L As Boolean
    Private switchto_BTH_R As Boolean
    ''' <summary>
    ''' Count of pieces 76 or longer, taken across every list passed to setBomList.
    ''' </summary>
    Private capLength As Single

    ''' <summary>
    ''' Adds one threshold per qualifying panel. Full-height panels qualify when there is a curb.
    ''' Buttress panels qualify when the side's base is Thold, when the previous panel differs in
    ''' height, or once the switch flag is set. Angled return walls are always skipped.
    ''' </summary>
    Private Sub calculateButtressThold()

        Dim glassT As Single = AtlGlassThickness()
        Dim m As cutInfo
        ' Empty slots are skipped, so the arrays can have gaps.
        Dim p = UBound(LeftPanel)
        For i As Integer = 0 To p
            ' None cuts no threshold on the left run, but its setting blocks are still counted.
            If LeftPanel(i) Is Nothing Then Continue For
            Dim l = LeftPanel(i)



            If l.pName = "Angled Wall - Return" Then Continue For


            If AtlBaseOptL = AtlBaseOpts.None Then
                ' No threshold for this side; setting blocks are counted after this block.
            ElseIf isFullheightPanel(l.pType) And AtlCurbOpt Then

                Dim x As Double = l.pWidth
                If trapped Then x -= Decm(trappedDed) - 1
                If l.pIndex = 0 And BeautyBar Then x -= 0.75
                If l.lastPanelLeft And BeautyBar2 Then x -= 0.75

                m = New cutInfo
                ButtTholdMiterH(m, "L", x, LeftPanel(i), nextAngle(LeftPanel(i)))
                _B_Thold.Add(m)
                ' The bead equals the threshold length, added to the counter that matches the
                ' glass thickness.
                If glassT = 0.25 Then vinyl_V14 += x
                If glassT = 0.1875 Then vinyl_V36 += x
                settingBlock_18 += 2

            ElseIf isButtressPanel(l.pType) And (AtlBaseOptL = AtlBaseOpts.Thold Or Not _
                  prevPanelIsSameHeight(LeftPanel(i)) _
                  Or switchto_BTH_L) Then

                ' A buttress piece starts from the first seat rather than the full width.
                Dim x As Double = l.pSeat1

                ' The flag is set first and then cleared for notch panels, so only a non-notch
                ' buttress keeps the later panels on thresholds.
                If AtlBaseOptL = AtlBaseOpts.WallCH Then switchto_BTH_L = True

                If AtlBaseOptL = AtlBaseOpts.WallCH And isNotchPanel(l.pType) Then switchto_BTH_L = False

                ' An inline panel with positive vertical outage loses one inch less the outage.
                ' For example, an outage of 0.25 takes 0.75 off the seat.
                If isInline(l.pAngle) And dblVOutage(l.plumbR1) > 0 Then x -= 1 - dblVOutage(l.plumbR1)

                m = New cutInfo
                ButtTholdMiterH(m, "L", x, LeftPanel(i), nextAngle(LeftPanel(i)))
                _B_Thold.Add(m)
                If glassT = 0.25 Then vinyl_V14 += x
                If glassT = 0.1875 Then vinyl_V36 += x
                settingBlock_18 += 2
            End If
            ' With no base on this side there is no threshold, yet notch and buttress panels still
            ' get their two blocks.
            If (isNotchPanel(l.pType) Or isButtressPanel(l.pType)) And AtlBaseOptL = AtlBaseOpts.None Then settingBlock_18 += 2
        Next

        ' Mirrors the left loop for the right run, with "R" so that the miters land on the
        ' opposite ends.
        p = UBound(RightPanel)
        For i As Integer = 0 To p
            ' None cuts no threshold on the right run, but its setting blocks are still counted.
            If RightPanel(i) Is Nothing Then Continue For
            Dim r = RightPanel(i)

            If r.pName = "Angled Wall - Return" Then Continue For

            If AtlBaseOptR = AtlBaseOpts.None Then
                ' No threshold for this side; setting blocks are counted after this block.
            ElseIf isFullheightPanel(r.pType) And AtlCurbOpt Then

                Dim x As Double = r.pWidth
                If trapped Then x -= Decm(trappedDed) - 1
                If r.pIndex = 0 And BeautyBar Then x -= 0.75
                If r.lastPanelRight And BeautyBar2 Then x -= 0.75

                m = New cutInfo
                ButtTholdMiterH(m, "R", x, RightPanel(i), nextAngle(RightPanel(i)))
                _B_Thold.Add(m)
                If glassT = 0.25 Then vinyl_V14 += x
                If glassT = 0.1875 Then vinyl_V36 += x
                settingBlock_18 += 2

            ElseIf isButtressPanel(r.pType) And (AtlBaseOptR = AtlBaseOpts.Thold Or Not _
                prevPanelIsSameHeight(RightPanel(i)) _
                Or switchto_BTH_R) Then

                Dim x As Double = r.pSeat1

                If AtlBaseOptR = AtlBaseOpts.WallCH Then switchto_BTH_R = True
                If AtlBaseOptR = AtlBaseOpts.WallCH And isNotchPanel(r.pType) Then switchto_BTH_R = False

                If isInline(r.pAngle) And dblVOutage(r.plumbR1) > 0 Then x -= 1 - dblVOutage(r.plumbR1)

                m = New cutInfo
                ButtTholdMiterH(m, "R", x, RightPanel(i), nextAngle(RightPanel(i)))
                _B_Thold.Add(m)
                If glassT = 0.25 Then vinyl_V14 += x
                If glassT = 0.1875 Then vinyl_V36 += x
                settingBlock_18 += 2
            End If
            If (isNotchPanel(r.pType) Or isButtressPanel(r.pType)) And AtlBaseOptR = AtlBaseOpts.None Then settingBlock_18 += 2
        Next
    End Sub
    ''' <summary>
    ''' Fills in the length and end miters of a threshold. Each end's half-angle is (180 - |angle|)
    ''' / 2. The near end uses the panel's own angle, and the far end uses the angle passed in,
    ''' which normally comes from nextAngle. A miter is marked only when that half-angle is
    ''' positive, the wall is butt-glazed, and the neighbour on that side is the same height.
    ''' </summary>
    Private Sub ButtTholdMiterH(ByRef item As cutInfo, side As String, width As Single, panel As PanelDims, angle2 As Single)
        item.cutLen = width
        ' For example, a 90 degree corner gives 45, so the end is marked "45H" and 1/16 is added
        ' twice. A 150 degree angle gives 15, so 1/16 is added once. An inline 180 gives 0, so the
        ' end is not mitred.
        Dim thisAngle As Single = (180 - Math.Abs(panel.pAngle)) / 2
        If thisAngle > 0 And AtlButtGlazed And prevPanelIsSameHeight(panel) Then
            ' On the right run the panel's own corner is its left end, and on the left run it is
            ' its right end. That is why the sides swap here and again below.
            If side = "R" Then item.cutMiterL = thisAngle & "H"
            If side = "L" Then item.cutMiterR = thisAngle & "H"
            If thisAngle >= 35 Then item.cutLen += 0.0625
            If thisAngle >= 15 Then item.cutLen += 0.0625
            If panel.pADJ Then item.cutLen += 2
        Else
            ' A square first-panel end that meets a strike gains 5/8. This happens on the left run
            ' when the door hinges right, or on the right run when it hinges left. Every other
            ' square end loses 1/2.
            If panel.pIndex = 0 And AtlStrikeOpt And ((panel.pLocation = iLoc.iLeft And AtlDoorHingeLoc() = iLoc.iDoorRight) _
                Or (panel.pLocation = iLoc.iRight And AtlDoorHingeLoc() = iLoc.iDoorLeft)) Then
                item.cutLen += 0.625
            Else
                item.cutLen -= 0.5
            End If
        End If
        Dim thisAngle2 As Single = (180 - Math.Abs(angle2)) / 2
        ' An adjoining next panel adds 2 to a mitred far end, just as pADJ does at the near end.
        Dim nxtPIsADJ As Boolean = nextPanelIsADJ(panel)

        ' Notch panels never miter their far end. It is cut square and loses 1/2.
        If thisAngle2 > 0 And AtlButtGlazed And nextPanelIsSameHeight(panel) And Not isNotchPanel(panel.pType) Then
            If side = "R" Then item.cutMiterR = thisAngle2 & "H"
            If side = "L" Then item.cutMiterL = thisAngle2 & "H"
            If thisAngle2 >= 35 Then item.cutLen += 0.0625
            If thisAngle2 >= 15 Then item.cutLen += 0.0625
            If nxtPIsADJ Then item.cutLen += 2
        Else
            item.cutLen -= 0.5
        End If
    End Sub

    ''' <summary>
    ''' Builds wall-channel pieces only on sides whose base option is WallCH. Buttress panels that
    ''' match the previous panel's height get horizontal seat pieces. Notch panels get alternating
    ''' vertical rise and horizontal seat pieces. Plain panels get nothing. Both arrays are read
    ''' with the left array's upper bound, so RightPanel must have at least that many slots.
    ''' </summary>
    Private Sub calculateBaseWallChannel()
        Dim m As cutInfo
        Dim p = UBound(LeftPanel)

        For i As Integer = 0 To p
            If LeftPanel(i) IsNot Nothing And AtlBaseOptL = AtlBaseOpts.WallCH Then
                Dim lp = LeftPanel(i)

                If isButtressPanel(LeftPanel(i).pType) Then
                    If isNotchPanel(LeftPanel(i).pType) Then
                        If prevPanelIsSameHeight(LeftPanel(i)) Then

                            '**********1*******
                            m = New cutInfo
                            ' Pieces go in as seat1, rise2, seat2. Each horizontal piece adds two
                            ' setting blocks, and every piece adds bead through addVerticalBead.
                            itemMitersH(m, "L", lp.pSeat1, LeftPanel(i), nextAngle(LeftPanel(i)))
                            settingBlock_18 += 2
                            addVerticalBead(lp.pSeat1)
                            _W_Jamb.Add(m)

                            '**********2*******

                            m = New cutInfo
                            itemMitersV(m, lp.pRise2, False)
                            addVerticalBead(lp.pRise2)
                            _W_Jamb.Add(m)

                            '**********3*******
                            m = New cutInfo
                            itemMitersH(m, "L", lp.pSeat2, LeftPanel(i), nextAngle(LeftPanel(i)))
                            settingBlock_18 += 2
                            ' The last seat is 7/8 longer, and its outer end is forced to "45V",
                            ' which replaces any miter itemMitersH put on that end.
                            m.cutLen += 0.875
                            m.cutMiterR = "45V"
                            addVerticalBead(lp.pSeat2)
                            _W_Jamb.Add(m)
                        Else

                            m = New cutInfo
                            ' When the height differs from the previous panel, only the upper step
                            ' is channelled, and its rise gets the same extra 7/8.
                            itemMitersV(m, lp.pRise2 + 0.875, False)
                            addVerticalBead(lp.pRise2)
                            _W_Jamb.Add(m)

                            '**********2*******
                            m = New cutInfo
                            itemMitersH(m, "L", lp.pSeat2, LeftPanel(i), nextAngle(LeftPanel(i)))
                            settingBlock_18 += 2
                            m.cutLen += 0.875
                            m.cutMiterR = "45V"
                            addVerticalBead(lp.pSeat2)
                            _W_Jamb.Add(m)

                        End If

                    Else
                        ' When the threshold switch is set, the same-height buttress was already
                        ' given a threshold and so gets no channel here.
                        If prevPanelIsSameHeight(LeftPanel(i)) And Not switchto_BTH_L Then
                            'Thold "Provide cut-to-length Thold under this panel as this bump-up panel is 3"" taller than the previous panel. See field paint-line for Thold elevation. Do NOT use panel filler pieces to raise this section of wall" rather than Wall CH

                            m = New cutInfo
                            itemMitersH(m, "L", lp.pSeat1, LeftPanel(i), nextAngle(LeftPanel(i)))
                            settingBlock_18 += 2
                            addVerticalBead(lp.pSeat1)
                            _W_Jamb.Add(m)
                        End If
                    End If
                Else
                    '"Provide Wall Channel with continuous aluminum attached to the wall that is shown in this drawing. Do NOT use panel filler pieces to raise this section of wall. All building elements shall be continuous in this vertical plane (at this specific horizontal location)."rather than Base Wall CH



                    If isNotchPanel(LeftPanel(i).pType) Then
                        ' A double notch gives four pieces: rise1 measured from the curb, seat1
                        ' cut as a vertical piece plus 7/8, rise2, and seat2 as a horizontal piece
                        ' plus 7/8 with "45V" on the outer end.
                        If isDoubleNotch(LeftPanel(i).pType) Then
                            m = New cutInfo
                            itemMitersV(m, lp.pRise1, True)
                            addVerticalBead(lp.pRise1)
                            _W_Jamb.Add(m)

                            '**********2*******
                            m = New cutInfo
                            itemMitersV(m, lp.pSeat1, False)
                            addVerticalBead(lp.pSeat1)
                            m.cutLen += 0.875
                            _W_Jamb.Add(m)

                            '**********3*******
                            m = New cutInfo
                            itemMitersV(m, lp.pRise2, False)
                            addVerticalBead(lp.pRise2)
                            _W_Jamb.Add(m)

                            '**********4*******
                            m = New cutInfo
                            itemMitersH(m, "L", lp.pSeat2, LeftPanel(i), nextAngle(LeftPanel(i)))
                            settingBlock_18 += 2
                            m.cutLen += 0.875
                            m.cutMiterR = "45V"
                            addVerticalBead(lp.pSeat2)
                            _W_Jamb.Add(m)
                        Else
                            ' A single notch gives a curb-based rise1 and a horizontal seat1 plus
                            ' 7/8 with a "45V" end.
                            m = New cutInfo
                            itemMitersV(m, lp.pRise1, True)
                            addVerticalBead(lp.pRise1)
                            _W_Jamb.Add(m)

                            m = New cutInfo
                            itemMitersH(m, "L", lp.pSeat1, LeftPanel(i), nextAngle(LeftPanel(i)))
                            settingBlock_18 += 2
                            m.cutLen += 0.875
                            m.cutMiterR = "45V"
                            addVerticalBead(lp.pSeat1)
                            _W_Jamb.Add(m)
                        End If
                    Else
                        ' Base Thold "These shall be Base Thold rather than Wall CH as the Base Thold is known to align with the upper face (but not the lower leg) of the Base Wall CC.  Base Wall CC cannot be installed upwards".
                    End If


                End If
            End If

            ' Same cases as the left run. Here the forced "45V" goes on the left end, because the
            ' right run's outer end faces the other way.
            If RightPanel(i) IsNot Nothing And AtlBaseOptR = AtlBaseOpts.WallCH Then
                Dim r = RightPanel(i)
                If isButtressPanel(RightPanel(i).pType) Then
                    If isNotchPanel(RightPanel(i).pType) Then
                        If prevPanelIsSameHeight(RightPanel(i)) Then

                            '**********1*******
                            m = New cutInfo
                            itemMitersH(m, "R", r.pSeat1, RightPanel(i), nextAngle(RightPanel(i)))
                            settingBlock_18 += 2
                            addVerticalBead(r.pSeat1)
                            _W_Jamb.Add(m)

                            '**********2*******

                            m = New cutInfo
                            itemMitersV(m, r.pRise2, False)
                            addVerticalBead(r.pRise2)
                            _W_Jamb.Add(m)

                            '**********3*******
                            m = New cutInfo
                            itemMitersH(m, "R", r.pSeat2, RightPanel(i), nextAngle(RightPanel(i)))
                            settingBlock_18 += 2
                            m.cutLen += 0.875
                            m.cutMiterL = "45V"
                            addVerticalBead(r.pSeat2)
                            _W_Jamb.Add(m)
                        Else
                            m = New cutInfo
                            itemMitersV(m, r.pRise2 + 0.875, False)
                            addVerticalBead(r.pRise2)
                            _W_Jamb.Add(m)

                            '**********2*******
                            m = New cutInfo
                            itemMitersH(m, "R", r.pSeat2, RightPanel(i), nextAngle(RightPanel(i)))
                            settingBlock_18 += 2
                            m.cutLen += 0.875
                            m.cutMiterL = "45V"
                            addVerticalBead(r.pSeat2)
                            _W_Jamb.Add(m)
                        End If

                    Else
                        'Thold "Provide cut-to-length Thold under this panel as this bump-up panel is 3"" taller than the previous panel. See field paint-line for Thold elevation. Do NOT use panel filler pieces to raise this section of wall" rather than Wall CH
                        If prevPanelIsSameHeight(RightPanel(i)) And Not switchto_BTH_R Then
                            m = New cutInfo
                            itemMitersH(m, "R", r.pSeat1, RightPanel(i), nextAngle(RightPanel(i)))
                            settingBlock_18 += 2
                            addVerticalBead(r.pSeat1)
                            _W_Jamb.Add(m)
                        End If
                    End If
                Else
                    '"Provide Wall Channel with continuous aluminum attached to the wall that is shown in this drawing. Do NOT use panel filler pieces to raise this section of wall. All building elements shall be continuous in this vertical plane (at this specific horizontal location)."rather than Base Wall CH
                    If isNotchPanel(RightPanel(i).pType) Then
                        If isDoubleNotch(RightPanel(i).pType) Then
                            m = New cutInfo
                            itemMitersV(m, r.pRise1, True)
                            addVerticalBead(r.pRise1)
                            _W_Jamb.Add(m)

                            '**********2*******
                            m = New cutInfo
                            itemMitersV(m, r.pSeat1, False)
                            m.cutLen += 0.875
                            addVerticalBead(r.pSeat1)
                            _W_Jamb.Add(m)

                            '**********3*******
                            m = New cutInfo
                            itemMitersV(m, r.pRise2, False)
                            addVerticalBead(r.pRise2)
                            _W_Jamb.Add(m)

                            '**********4*******
                            m = New cutInfo
                            itemMitersH(m, "R", r.pSeat2, RightPanel(i), nextAngle(RightPanel(i)))
                            settingBlock_18 += 2
                            m.cutLen += 0.875
                            m.cutMiterL = "45V"
                            addVerticalBead(r.pSeat2)
                            _W_Jamb.Add(m)
                        Else
                            m = New cutInfo
                            itemMitersV(m, r.pRise1, True)
                            addVerticalBead(r.pRise1)
                            _W_Jamb.Add(m)

                            m = New cutInfo
                            itemMitersH(m, "R", r.pSeat1, RightPanel(i), nextAngle(RightPanel(i)))
                            settingBlock_18 += 2
                            m.cutLen += 0.875
                            m.cutMiterL = "45V"
                            addVerticalBead(r.pSeat1)
                            _W_Jamb.Add(m)
                        End If
                    Else
                        ' Base Thold "These shall be Base Thold rather than Wall CH as the Base Thold is known to align with the upper face (but not the lower leg) of the Base Wall CC.  Base Wall CC cannot be installed upwards".
                    End If

                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' Works like ButtTholdMiterH, but each mitred end grows by 1/8 per threshold rather than 1/16.
    ''' For a 45 degree half-angle that is 1/4 per end. Square ends are not shortened, and there are
    ''' no butt-glazing or same-height conditions.
    ''' </summary>
    Private Sub itemMitersH(ByRef item As cutInfo, side As String, width As Single, panel As PanelDims, angle2 As Single)
        'Finish measured width, then add adj and miters.
        item.cutLen = width
        Dim thisAngle As Single = (180 - Math.Abs(panel.pAngle)) / 2
        If thisAngle > 0 Then
            If side = "R" Then item.cutMiterL = thisAngle & "H"
            If side = "L" Then item.cutMiterR = thisAngle & "H"
            If thisAngle >= 35 Then item.cutLen += 0.125
            If thisAngle >= 15 Then item.cutLen += 0.125
            If panel.pADJ Then item.cutLen += 2
        End If
        Dim thisAngle2 As Single = (180 - Math.Abs(angle2)) / 2
        Dim nxtPIsADJ As Boolean = nextPanelIsADJ(panel)

        If thisAngle2 > 0 Then
            If side = "R" Then item.cutMiterR = thisAngle2 & "H"
            If side = "L" Then item.cutMiterL = thisAngle2 & "H"
            If thisAngle2 >= 35 Then item.cutLen += 0.125
            If thisAngle2 >= 15 Then item.cutLen += 0.125
            If nxtPIsADJ Then item.cutLen += 2

        End If

        ' Runs last, so Plus4SqCut fabrication adds 4 and overrides the miters just set.
        If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(item)


    End Sub
    ''' <summary>
    ''' Vertical pieces always get "45V" on the right and no left miter.
    ''' </summary>
    Private Sub itemMitersV(ByRef item As cutInfo, rise As Single, fromCurb As Boolean)

        If fromCurb Then
            ' A curb-based rise takes off the curb deduction and then adds the fixed 7/8. For
            ' example, a rise of 40 on a full curb gives 40 - 0.625 + 0.875 = 40.25, and with any
            ' other curb option it gives 40.875.
            item.cutLen = rise - channelVertCurbDeductBtm() + channelVertDeductBtm()
        Else
            item.cutLen = rise
        End If

        item.cutMiterR = "45V"
        item.cutMiterL = ""
        If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(item)
    End Sub
    ''' <summary>
    ''' Adds two bead strips, each one longer than the piece. For example, a length of 30 adds 62 to
    ''' the counter that matches the glass thickness.
    ''' </summary>
    Private Sub addVerticalBead(length As Single)
        Dim glassT As Single = AtlGlassThickness()
        If glassT = 0.25 Then vinyl_V14 += (length + 1) * 2
        If glassT = 0.1875 Then vinyl_V36 += (length + 1) * 2
    End Sub

    ''' <summary>
    ''' Returns the next panel's angle in the same run. It returns 0 when the panel ends its run,
    ''' when the next slot is empty, or when the next panel differs in height.
    ''' </summary>
    Private Function nextAngle(p As PanelDims) As Single

        If p.pLocation = iLoc.iLeft Then
            If p.lastPanelLeft Then Return 0
            If LeftPanel(p.pIndex + 1) IsNot Nothing Then
                If nextPanelIsSameHeight(p) Then
                    Return LeftPanel(p.pIndex + 1).pAngle
                Else
                    Return 0
                End If
            End If
        End If
        If p.pLocation = iLoc.iRight Then
            If p.lastPanelRight Then Return 0
            If RightPanel(p.pIndex + 1) IsNot Nothing Then
                If nextPanelIsSameHeight(p) Then
                    Return RightPanel(p.pIndex + 1).pAngle
                Else
                    Return 0
                End If
            End If
        End If

        Return 0
    End Function
    ''' <summary>
    ''' The miter fields are strings, so these assignments store the text of 0 in place of any
    ''' earlier end mark.
    ''' </summary>
    Private Sub uChannelPlus4(ByRef this As cutInfo)
        this.cutLen += 4
        this.cutMiterR = 0
        this.cutMiterL = 0
    End Sub
    Private Function channelVertDeductBtm() As Single
        'C Based on 2:12 slope (5") added to curb
        Return 0.875
    End Function
    ''' <summary>
    ''' With a full curb it deducts 5/8. With any other option the function falls through and
    ''' returns Single's default, 0.
    ''' </summary>
    Private Function channelVertCurbDeductBtm() As Single
        If AtlCurbOpt = AtlCurbOpts.Full Then Return 0.625
    End Function
    ''' <summary>
    ''' Returns 5/8 with a header top and 0 otherwise, for the same reason as above.
    ''' </summary>
    Private Function channelVertDeductTop() As Single
        If AtlTopOpt = AtlTopOpts.Header Then Return 0.625
    End Function
    ''' <summary>
    ''' RightPanel is read with LeftPanel's upper bound, so both arrays need at least that many
    ''' slots. Empty slots are ignored by the per-panel overload.
    ''' </summary>
    Private Sub calcScrews()
        screws += 8
        Dim p = UBound(LeftPanel)
        For i As Integer = 0 To p

            calcScrews(LeftPanel(i))
            calcScrews(RightPanel(i))
        Next
        If BeautyBar Then screws += 2
        If BeautyBar2 Then screws += 2
    End Sub

    ''' <summary>
    ''' Adds screws only for panels on a wall-channel side, two for each non-zero seat or rise. A
    ''' double notch with all four set adds 8.
    ''' </summary>
    Private Sub calcScrews(p As PanelDims)
        If p Is Nothing Then Return
        If (p.pLocation = iLoc.iLeft And AtlBaseOptL = AtlBaseOpts.WallCH) Or
             (p.pLocation = iLoc.iRight And AtlBaseOptR = AtlBaseOpts.WallCH) Then
            If p.pSeat1 > 0 Then screws += 2
            If p.pRise1 > 0 Then screws += 2
            If p.pSeat2 > 0 Then screws += 2
            If p.pRise2 > 0 Then screws += 2
        End If
    End Sub
    ''' <summary>
    ''' Gives the inside and outside H-post dimensions for the two rip options, and an empty string
    ''' for any other option.
    ''' </summary>
    Private Function HPost_Miter(AngelWall As AtlAngleWallOpts) As String
        Dim strOut As String = ""
        If AngelWall = AtlAngleWallOpts.rip45 Then
            strOut = " inside 7/8 , outside 1 3/8"
        ElseIf AngelWall = AtlAngleWallOpts.rip22 Then
            strOut = " inside 7/8 , outside 1 1/8"
        End If
        Return strOut

    End Function
    ''' <summary>
    ''' Picks the horizontal bead part from glass thickness. An unknown thickness returns text
    ''' ending in "?", so the gap shows up in the output rather than failing.
    ''' </summary>
    Private Function H_PanelBead() As String
        Dim glassT As Single = AtlGlassThickness()
        If glassT = 0.25 Then
            Return "V-H-14-B"
        ElseIf glassT = 0.1875 Then
            Return "V-H-316-B"
        Else
            Return "H_PanelBead?"
        End If
    End Function
    Private Function V4_PanelBead() As String
        Return "V-V-14-B"
    End Function
    Private Function V3_PanelBead() As String
        Return "V-V-316-B"
    End Function
    ''' <summary>
    ''' Picks the semi-frameless door bead from the door glass thickness text. Unknown thicknesses
    ''' return a "?" marker.
    ''' </summary>
    Private Function SemiFlDoorBead() As String
        If DoorPanel.glassLite.panel.glassthick = "1/4" Then
            Return "V-14-B"
        ElseIf DoorPanel.glassLite.panel.glassthick = "3/16" Then
            Return "V-316SFL-B"
        Else
            Return "door bead?"

        End If
    End Function
    ''' <summary>
    ''' Framed doors take 3/16 or 5/32 glass. Any other thickness returns an empty part code.
    ''' </summary>
    Private Function FramedDoorBead() As String
        If DoorPanel.glassLite.panel.glassthick = "3/16" Then
            Return "V-316F-B"
        ElseIf DoorPanel.glassLite.panel.glassthick = "5/32" Then
            Return "V-532-B"

        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Shorthand for building a cutInfo with optional miters and a comment, all of which default to
    ''' empty.
    ''' </summary>
    Private Function itm(len As Single, Optional Lm As String = "", Optional Rm As String = "", Optional cmt As String = "") As cutInfo
        Return New cutInfo With {
                .cutLen = len,
                .cutMiterL = Lm,
                .cutMiterR = Rm,
                .cutCmt = cmt
        }
    End Function

    ''' <summary>
    ''' Totals the cut lengths, counts pieces 76 or longer into capLength, and adds one BOM line for
    ''' the part with the colour suffix. The length is converted by toFT2, and prc is passed by
    ''' reference to addBomItem. The function returns the raw total in the pieces' units.
    ''' </summary>
    Private Function setBomList(items As List(Of cutInfo), part As String, ByRef prc As Double, Optional desc As String = "") As Single

        Dim total As Single = 0
        Dim instructions As String = ""
        Dim inst_s As String = ""
        Dim lst As New List(Of String)
        For Each itm As cutInfo In items
            total += itm.cutLen
            lst.Add(instructionString_H(itm))
            If itm.cutLen >= 76 Then capLength += 1
        Next
        ' both types of parts were being run through the instruction grouper. if it didn't have miters, it would get an abreviation of some sort. if it had a miter, instead of
        ' no abreviation, it just didn't put the abreviation in at all. i switched it so it checks for more than one instruction being there, and if not, puts it in like before. 
        If lst.Count = 1 Then
            instructions = lst(0) & " " & desc
        Else
            ' When grouping leaves several groups, they go to addBomItem as a separate string and
            ' the instructions keep only the description. A single group is moved in front of the
            ' description instead.
            inst_s = groupInstructions(String.Join(";", lst))
            instructions = desc
            If InStr(inst_s, ";") = 0 Then
                instructions = inst_s & " " & desc
                inst_s = ""
            End If
        End If


        addBomItem(Hardware, part & colorSuffixAtl(False), toFT2(total), prc, inst_s, instructions, True, "", "")


        Return total
    End Function

    ''' <summary>
    ''' Builds text of the form "- length comment ( miter left - miter right )". A zero length drops
    ''' the length part, and the brackets appear only if an end has a miter.
    ''' </summary>
    Private Function instructionString_H(itm As cutInfo) As String
        Dim strOut As String = ""
        If itm.cutLen <> 0 Then
            strOut += "- " & Frac(itm.cutLen)
        End If


        strOut += itm.cutCmt
        ' cutInfo is a structure passed by value, so these rewrites change only this copy and not
        ' the item stored in the list.
        itm.cutMiterL = miterInstruction(itm.cutMiterL)
        itm.cutMiterR = miterInstruction(itm.cutMiterR)

        If itm.cutMiterL <> "" Or itm.cutMiterR <> "" Then

            strOut += " ( "

            If itm.cutMiterL <> "" Then
                strOut += itm.cutMiterL & " left"
            End If
            ' The separator is used only when both ends have a miter.
            If itm.cutMiterL <> "" And itm.cutMiterR <> "" Then strOut += " - "
            If itm.cutMiterR <> "" Then
                strOut += itm.cutMiterR & " right"
            End If
            strOut += " )"
        End If
        Return strOut
    End Function

End Module
