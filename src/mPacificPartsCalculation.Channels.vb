' Builds the right-side U-channel cut lists for the bottom, wall and top runs from the RightPanel
' array, and checks channel and header lengths against stock limits. calculateUchannelR walks each
' right panel once and appends cutInfo records to channelRB, channelRW and channelRT. It sizes
' each cut from panel dimensions plus the helper deductions and mitre adders lower in the module.
' Each cut records its end angles: channelMiterCutH gives an "H" bisector string, "45V" is used at
' notch corners, and 0 means a square end. When ChannelFab is Plus4SqCut, every cut then passes
' through uChannelPlus4. validateChannelLength reads rThick and channelRW, so calculateUchannelR
' must run first for a current answer.
Partial Module mPacificPartsCalculation

    ''' <summary>
    ''' Set to True by validateChannelLength when any wall channel cut is over the limit; nothing
    ''' here sets it back to False, so a caller must clear it before checking again.
    ''' </summary>
    Public ChanTooLong As Boolean
    ''' <summary>
    ''' Set to True by validateHeaderLength on the first header cut over 144; like ChanTooLong it is
    ''' never reset here.
    ''' </summary>
    Public headerTooLong As Boolean

    ''' <summary>
    ''' Header cut list read by validateHeaderLength; the routines in this file do not fill it.
    ''' </summary>
    Dim header() As cutInfo
    ''' <summary>
    ''' Right bottom (RB), right wall (RW) and right top (RT) cut lists, each emptied and rebuilt by
    ''' every calculateUchannelR call.
    ''' </summary>
    Dim channelRB() As cutInfo
    Dim channelRW() As cutInfo
    Dim channelRT() As cutInfo
    ''' <summary>
    ''' Thickness of the last non-empty right panel seen by calculateUchannelR, used as the
    ''' right-side thickness in validateChannelLength.
    ''' </summary>
    Dim rThick As Single

    ''' <summary>
    ''' Appends cuts in panel order, so list order follows the wall from index 0 outward; each panel
    ''' may add bottom cuts, one top cut and wall cuts, depending on atBtm, atTop, atWall, threshold
    ''' and trapped.
    ''' </summary>
    Private Sub calculateUchannelR()
        Dim iRB As Integer = -1
        ' ReDim to -1 leaves an empty array with UBound -1; each append below raises the index and
        ' uses ReDim Preserve so earlier cuts are kept.
        ReDim channelRB(iRB)
        Dim iRW As Integer = -1
        ReDim channelRW(iRW)
        Dim iRT As Integer = -1
        ReDim channelRT(iRT)

        For p = 0 To UBound(RightPanel)
            If RightPanel(p) IsNot Nothing Then
                ' Overwritten on every non-empty panel, so only the last one's thickness survives
                ' the loop.
                rThick = RightPanel(p).pThick
                'for full length line to 0 elevation
                If atBtm = m3dPanel.PanelStyles.Hi Or atBtm = m3dPanel.PanelStyles.Low Then
                    ' A notched buttress panel yields three pieces in order: lower seat, rise,
                    ' upper seat, joined at 45V corners.
                    If m3dPanel.isButtressPanel(RightPanel(p).pType) Then
                        If m3dPanel.isNotchPanel(RightPanel(p).pType) Then 'CIO56
                            iRB += 1
                            ReDim Preserve channelRB(iRB)
                            channelRB(iRB).cutLen = RightPanel(p).pSeat1
                            channelRB(iRB).cutLen += channelMiterAdderH(RightPanel(p), True, False)
                            channelRB(iRB).cutMiterL = channelMiterCutH(RightPanel(p))
                            channelRB(iRB).cutMiterR = 0
                            ' uChannelPlus4 runs after the mitres are set and overwrites both ends
                            ' with 0, so Plus4SqCut output is always square-ended.
                            If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelRB(iRB))

                            iRB += 1
                            ReDim Preserve channelRB(iRB)
                            channelRB(iRB).cutLen = RightPanel(p).pRise2
                            channelRB(iRB).cutMiterL = 0
                            channelRB(iRB).cutMiterR = "45V"
                            If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelRB(iRB))

                            iRB += 1
                            ReDim Preserve channelRB(iRB)
                            channelRB(iRB).cutLen = RightPanel(p).pSeat2
                            channelRB(iRB).cutLen += channelMiterAdderH(RightPanel(p), False, True)
                            ' The upper seat also gets the bottom deduction (0.375 for Low, 0.75
                            ' for Hi) through channelRiseAdderForSeat.
                            channelRB(iRB).cutLen += channelRiseAdderForSeat()
                            channelRB(iRB).cutMiterL = "45V"
                            ' The run ends square for the flagged last panel or at index 2;
                            ' otherwise the right end takes the next panel's bisector, so p + 1 is
                            ' read only when p is below 2.
                            If RightPanel(p).lastPanelRight Or p = 2 Then
                                channelRB(iRB).cutMiterR = 0
                            Else
                                channelRB(iRB).cutMiterR = channelMiterCutH(RightPanel(p + 1)) 'get adjacent panel
                            End If
                            If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelRB(iRB))
                        Else 'CIO55 'CIO116
                            ' A buttress panel without a notch gives a single seat cut with mitre
                            ' adders on both sides.
                            iRB += 1
                            ReDim Preserve channelRB(iRB)
                            channelRB(iRB).cutLen = RightPanel(p).pSeat1 'letter W
                            channelRB(iRB).cutLen += channelMiterAdderH(RightPanel(p), True, True)

                            'lower panel meter 'CIO116    'CIO128
                            If RightPanel(p).pName = "Half Panel - Inline" And prevPanelIsFullHeightInline(RightPanel(p)) Then
                                ' A half inline panel after a full-height inline one gets the
                                ' bottom deduction added and a 45V left end, so it meets the piece
                                ' before it at a corner rather than at the panel angle.
                                channelRB(iRB).cutLen += channelVertDeductBtm()
                                channelRB(iRB).cutMiterL = "45V"
                            Else
                                channelRB(iRB).cutMiterL = channelMiterCutH(RightPanel(p))
                            End If

                            If RightPanel(p).lastPanelRight Or p = 2 Then
                                channelRB(iRB).cutMiterR = 0
                            Else
                                channelRB(iRB).cutMiterR = channelMiterCutH(RightPanel(p + 1)) 'get adjacent panel
                            End If
                            If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelRB(iRB))
                        End If


                    ElseIf m3dPanel.isNotchPanel(RightPanel(p).pType) Then
                        ' A double notch adds a first section, then seat1, rise2 and seat2; a
                        ' single notch stops after seat1.
                        If m3dPanel.isDoubleNotch(RightPanel(p).pType) Then

                            'first cut
                            If threshold Then
                                'cio157
                                iRB += 1
                                ReDim Preserve channelRB(iRB)
                                ' With a threshold the first rise is lengthened by the bottom
                                ' deduction less 0.625; for example pRise1 4 with atBtm Hi gives 4
                                ' + 0.75 - 0.625 = 4.125, and the cut carries the bottom notch
                                ' instruction.
                                channelRB(iRB).cutLen = RightPanel(p).pRise1 + channelVertDeductBtm() - channelVertTholdDeductBtm() '0.625
                                channelRB(iRB).nchBtm = atBtmInstruction()     'cio157
                                channelRB(iRB).cutMiterL = "45V"       'cio157
                                If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelRB(iRB))
                            Else
                                'hs and  begin after an inline piece (does not need width for first buttress panel
                                If prevPanelIsInline(RightPanel(p)) = False Then
                                    ' The width piece is skipped when the previous panel is
                                    ' inline, because that run already covers this width.
                                    iRB += 1
                                    ReDim Preserve channelRB(iRB)
                                    channelRB(iRB).cutLen = RightPanel(p).pWidth   'letter W
                                    adjustForDoorDeduction(channelRB(iRB).cutLen, RightPanel(p))
                                    channelRB(iRB).cutLen += channelMiterAdderH(RightPanel(p), True, False)
                                    channelRB(iRB).cutMiterL = channelMiterCutH(RightPanel(p))
                                    channelRB(iRB).cutMiterR = 0
                                    If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelRB(iRB))
                                End If

                                'cut after deduct if btm = 0.375
                                iRB += 1
                                ReDim Preserve channelRB(iRB)
                                ' The rise is cut at its raw height, with a square left end and a
                                ' 45V right end where it turns onto the seat.
                                channelRB(iRB).cutLen = RightPanel(p).pRise1  ' pRise1
                                channelRB(iRB).cutMiterL = 0
                                channelRB(iRB).cutMiterR = "45V"
                                If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelRB(iRB))
                            End If

                            ' On a double notch the middle seat ends square against the following
                            ' rise, so it gets no far-side adder.
                            iRB += 1
                            ReDim Preserve channelRB(iRB)
                            channelRB(iRB).cutLen = RightPanel(p).pSeat1  'letter W
                            channelRB(iRB).cutLen += channelRiseAdderForSeat()        'cio39, 40
                            channelRB(iRB).cutMiterL = "45V"       'cio157
                            channelRB(iRB).cutMiterR = 0
                            If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelRB(iRB))

                            iRB += 1
                            ReDim Preserve channelRB(iRB)
                            channelRB(iRB).cutLen = RightPanel(p).pRise2   ' pRise2
                            channelRB(iRB).cutMiterL = 0
                            channelRB(iRB).cutMiterR = "45V"
                            If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelRB(iRB))

                            ' The last seat of a double notch carries the far-side adder and,
                            ' unless this is the end panel, the next panel's mitre.
                            iRB += 1
                            ReDim Preserve channelRB(iRB)
                            channelRB(iRB).cutLen = RightPanel(p).pSeat2  'letter W
                            channelRB(iRB).cutLen += channelMiterAdderH(RightPanel(p), False, True)
                            channelRB(iRB).cutLen += channelRiseAdderForSeat()        'cio39, 40
                            channelRB(iRB).cutMiterL = "45V"       'cio157
                            If RightPanel(p).lastPanelRight Or p = 2 Then
                                channelRB(iRB).cutMiterR = 0
                            Else
                                channelRB(iRB).cutMiterR = channelMiterCutH(RightPanel(p + 1)) 'get adjacent panel
                            End If
                            If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelRB(iRB))
                        Else 'd8r
                            'first cut
                            If threshold Then
                                'cio157
                                iRB += 1
                                ' Single-notch branch: the same threshold or width-plus-rise start
                                ' as the double notch, then one seat that ends the panel.
                                ReDim Preserve channelRB(iRB)
                                channelRB(iRB).cutLen = RightPanel(p).pRise1 + channelVertDeductBtm() - channelVertTholdDeductBtm() '0.625
                                channelRB(iRB).nchBtm = atBtmInstruction()     'cio157
                                channelRB(iRB).cutMiterL = "45V"       'cio157
                                If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelRB(iRB))
                            Else
                                'hs and  begin after an inline piece (does not need width for first buttress panel
                                If prevPanelIsInline(RightPanel(p)) = False Then
                                    iRB += 1
                                    ReDim Preserve channelRB(iRB)
                                    channelRB(iRB).cutLen = RightPanel(p).pWidth   'letter W
                                    adjustForDoorDeduction(channelRB(iRB).cutLen, RightPanel(p))
                                    channelRB(iRB).cutLen += channelMiterAdderH(RightPanel(p), True, False)
                                    channelRB(iRB).cutMiterL = channelMiterCutH(RightPanel(p))
                                    channelRB(iRB).cutMiterR = 0
                                    If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelRB(iRB))
                                End If

                                'cut after deduct if btm = 0.375
                                iRB += 1
                                ReDim Preserve channelRB(iRB)
                                channelRB(iRB).cutLen = RightPanel(p).pRise1  ' pRise1
                                channelRB(iRB).cutMiterL = 0
                                channelRB(iRB).cutMiterR = "45V"
                                If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelRB(iRB))
                            End If

                            ' This seat closes the panel's bottom run, so it takes the far-side
                            ' adder, the bottom deduction and the next panel's mitre.
                            iRB += 1
                            ReDim Preserve channelRB(iRB)
                            channelRB(iRB).cutLen = RightPanel(p).pSeat1 'letter W
                            channelRB(iRB).cutLen += channelMiterAdderH(RightPanel(p), False, True) 'could even out 45V on entire panel
                            channelRB(iRB).cutLen += channelRiseAdderForSeat()        'cio39, 40
                            channelRB(iRB).cutMiterL = "45V"       'cio157
                            If RightPanel(p).lastPanelRight Or p = 2 Then
                                channelRB(iRB).cutMiterR = 0
                            Else
                                channelRB(iRB).cutMiterR = channelMiterCutH(RightPanel(p + 1)) 'get adjacent panel
                            End If
                            If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelRB(iRB))
                        End If
                    End If
                Else
                    'if p = 0 tho, there's an option hs or begin after an inline piece
                    If threshold = False Then
                        'hs and  begin after an inline piece (does not need width for first buttress panel
                        'if g = 0 or prev = inline then if pAngle = 0 then exclude
                        If p = 0 Or (p > 0 AndAlso RightPanel(p).pAngle <> 0) Then
                            ' Flat bottom: one cut per panel, made for index 0 and for angled
                            ' panels only; flat panels after the first add nothing here.
                            iRB += 1
                            ReDim Preserve channelRB(iRB)
                            'if lastpanel or last buttress panel (65r2)
                            If RightPanel(p).lastPanelRight Or p = UBound(RightPanel) Then
                                ' The last panel or the final array slot ends square, so only the
                                ' door-side adder and left mitre apply.
                                channelRB(iRB).cutLen = RightPanel(p).pWidth
                                channelRB(iRB).cutLen += channelMiterAdderH(RightPanel(p), True, False)
                                channelRB(iRB).cutMiterL = channelMiterCutH(RightPanel(p))
                                channelRB(iRB).cutMiterR = 0
                            Else 'not last panel
                                channelRB(iRB).cutLen = RightPanel(p).pWidth
                                channelRB(iRB).cutLen += channelMiterAdderH(RightPanel(p), True, False)
                                channelRB(iRB).cutMiterL = channelMiterCutH(RightPanel(p))
                                ' A following full-height inline panel is merged into this cut by
                                ' adding its width; if that panel turns a return, the right mitre
                                ' comes from p + 2.
                                If nextPanelIsFullHeightInline(RightPanel(p)) Then
                                    channelRB(iRB).cutLen += RightPanel(p + 1).pWidth
                                    If nextPanelIsReturn(RightPanel(p + 1)) Then
                                        channelRB(iRB).cutLen += channelMiterAdderH(RightPanel(p + 1), False, True)
                                        channelRB(iRB).cutMiterR = channelMiterCutH(RightPanel(p + 2))
                                    End If
                                End If
                                If nextPanelIsReturn(RightPanel(p)) Then
                                    channelRB(iRB).cutLen += channelMiterAdderH(RightPanel(p + 0), False, True)
                                    channelRB(iRB).cutMiterR = channelMiterCutH(RightPanel(p + 1))
                                End If
                            End If
                            ' The door deduction is applied after the adders, so it reduces the
                            ' full length including any merged neighbour width.
                            adjustForDoorDeduction(channelRB(iRB).cutLen, RightPanel(p))
                            If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelRB(iRB))

                            ' When the next panel is an inline buttress, its first rise is
                            ' appended as a separate 45V piece after this run.
                            If nextPanelIsButtressInline(RightPanel(p)) Then
                                iRB += 1
                                ReDim Preserve channelRB(iRB)
                                channelRB(iRB).cutLen = RightPanel(p + 1).pRise1  ' pRise1
                                channelRB(iRB).cutMiterL = 0
                                channelRB(iRB).cutMiterR = "45V"
                                If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelRB(iRB))
                            End If
                        End If
                    End If
                End If

                'first notch, t-zone, then seats   'cio128, 129
                If atTop = m3dPanel.PanelStyles.Hi Or atTop = m3dPanel.PanelStyles.Low Then
                    ' One top cut per panel, skipped when the previous panel is inline because
                    ' that panel's cut already spans this top.
                    If prevPanelIsInline(RightPanel(p)) = False Then          'CIO89 2.30
                        iRT += 1
                        ReDim Preserve channelRT(iRT)

                        ' Starts from the panel's top width; as on the bottom, a following
                        ' full-height inline panel is merged into the same cut.
                        channelRT(iRT).cutLen = panelTopWidth(RightPanel(p))
                        'need to consider next unit may be full Height inline:
                        If nextPanelIsFullHeightInline(RightPanel(p)) Then
                            channelRT(iRT).cutLen += panelTopWidth(RightPanel(p + 1))
                            If nextPanelIsReturn(RightPanel(p + 1)) Then
                                channelRT(iRT).cutLen += channelMiterAdderH(RightPanel(p + 1), False, True)
                                channelRT(iRT).cutMiterR = channelMiterCutH(RightPanel(p + 2))
                            End If
                        End If
                        ' Only a flat first panel next to the door has the door allowance removed.
                        If p = 0 And RightPanel(p).pAngle = 0 Then
                            'cio40 subtract 3/8 on w/fr comp.
                            If LeftPanel(0) IsNot Nothing AndAlso LeftPanel(0).pAngle = 0 Then
                                ' With a flat left panel 0 as well, each side takes half of
                                ' doorWidthDeduct, rounded by RoundUp16.
                                channelRT(iRT).cutLen -= RoundUp16(mPacificGlassCalculation.doorWidthDeduct() / 2)
                            Else 'i think cio131
                                ' Otherwise this side takes the whole deduction, or none when
                                ' there is no door and no transom.
                                channelRT(iRT).cutLen -= IIf(noDoor = True And optTransom = Transom.None, 0, mPacificGlassCalculation.doorWidthDeduct())
                            End If
                        End If

                        ' Both mitre adders are added after any door deduction; the far side uses
                        ' the next right panel's angle.
                        channelRT(iRT).cutLen += channelMiterAdderH(RightPanel(p), True, True) 'get pw 60r1
                        channelRT(iRT).cutMiterL = channelMiterCutH(RightPanel(p)) 'get pw 60r1
                        ' The right end is square at the last panel or index 2; otherwise it takes
                        ' the next panel's bisector, except when the merged inline-return case
                        ' above already set it from p + 2.
                        If RightPanel(p).lastPanelRight Or p = 2 Then '69r1
                            channelRT(iRT).cutMiterR = 0
                        ElseIf Not (nextPanelIsFullHeightInline(RightPanel(p)) AndAlso nextPanelIsReturn(RightPanel(p + 1))) Then
                            channelRT(iRT).cutMiterR = channelMiterCutH(RightPanel(p + 1)) '69r1
                        End If
                        If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelRT(iRT))
                    End If
                End If

                'is single channel formed from walls
                '    find walls:
                If trapped Then
                    ' In a trapped layout with a channelled wall, panel 0 adds one wall piece of
                    ' its full height less the bottom and top deductions.
                    If atWall = m3dPanel.PanelStyles.Hi Or atWall = m3dPanel.PanelStyles.Low Then
                        If p = 0 Then
                            iRW += 1
                            ReDim Preserve channelRW(iRW)
                            channelRW(iRW).cutLen = RightPanel(p).pHeight
                            channelRW(iRW).cutLen -= channelVertDeductBtm()
                            channelRW(iRW).cutLen -= channelVertDeductTop()
                            If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelRW(iRW))
                        End If
                    End If
                End If

                'if at btm or top there's a step, inside wall needs extra to seat bottom plates, 
                'if no step necessary, then the first panel (buttress or not) will end the channel at the last flat panel... 
                'the adjacent angle wall will have the buttress and account for itself.
                '
                'atWall
                If atWall = m3dPanel.PanelStyles.Hi Or atWall = m3dPanel.PanelStyles.Low Then
                    ' The outer wall piece is cut only at the panel flagged last; a rise or
                    ' buttress there means the channel starts above a seat, so it gets the plain
                    ' bottom deduction and only a top notch.
                    If RightPanel(p).lastPanelRight Then
                        If RightPanel(p).pRise1 > 0 Or m3dPanel.isButtressPanel(RightPanel(p).pType) Then
                            iRW += 1
                            ReDim Preserve channelRW(iRW)
                            channelRW(iRW).cutLen = panelWallHeight(RightPanel(p), False)
                            channelRW(iRW).cutLen -= channelVertDeductBtm()
                            channelRW(iRW).cutLen -= channelVertDeductTop()
                            channelRW(iRW).cutMiterL = 0
                            channelRW(iRW).nchTop = atTopInstruction()
                            If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelRW(iRW))
                        Else
                            ' Without a rise the wall piece runs to the floor: with threshold the
                            ' bottom deduction is 0.625, so height 80 with atTop Hi gives 80 -
                            ' 0.625 - 0.75 = 78.625, and both ends carry notch instructions.
                            iRW += 1
                            ReDim Preserve channelRW(iRW)
                            channelRW(iRW).cutLen = panelWallHeight(RightPanel(p), False)
                            channelRW(iRW).cutLen -= channelVertTholdDeductBtm()
                            channelRW(iRW).cutLen -= channelVertDeductTop()
                            channelRW(iRW).nchBtm = atBtmInstruction()
                            channelRW(iRW).nchTop = atTopInstruction()
                            If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelRW(iRW))
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Compares the left and right wall channel cuts with the stock length from channelLen for each
    ''' side's thickness and the wall style.
    ''' </summary>
    Public Sub validateChannelLength()
        Dim maxLen As Single

        'passing thickness, so can be used for floor... anyway...
        maxLen = channelLen(lThick, atWall)

        ' An empty list (UBound -1) runs no iterations; the first over-length left cut exits the
        ' whole routine, so the right side is not checked.
        For i = 0 To UBound(channelLW)
            If channelLW(i).cutLen > maxLen Then
                ChanTooLong = True
                Exit Sub
            End If
        Next
        ' Uses rThick from the last calculateUchannelR run, so that routine must come first.
        maxLen = channelLen(rThick, atWall)
        For i = 0 To UBound(channelRW)
            If channelRW(i).cutLen > maxLen Then
                ChanTooLong = True
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' The check is strict: a header cut of exactly 144 passes.
    ''' </summary>
    Public Sub validateHeaderLength()
        Dim maxLen As Single

        'headers 12'
        maxLen = 144

        ' Stops at the first header cut over the limit, since one is enough to set the flag.
        For i = 0 To UBound(header)
            If header(i).cutLen > maxLen Then
                headerTooLong = True
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Plus4SqCut fabrication: adds 4 of stock, clears both mitres to square and rounds to a whole
    ''' number.
    ''' </summary>
    Private Sub uChannelPlus4(ByRef this As cutInfo)
        this.cutLen += 4
        this.cutMiterR = 0
        this.cutMiterL = 0
        ' Math.Round with 0 digits rounds halves to even, so 37.5 + 4 = 41.5 becomes 42 but 36.5 +
        ' 4 = 40.5 becomes 40.
        this.cutLen = Math.Round(this.cutLen, 0)
    End Sub
    ''' <summary>
    ''' Header counterpart of uChannelPlus4, with 6 added before squaring and rounding.
    ''' </summary>
    Private Sub HeaderPlus6(ByRef this As cutInfo)
        this.cutLen += 6
        this.cutMiterR = 0
        this.cutMiterL = 0
        this.cutLen = Math.Round(this.cutLen, 0)
    End Sub

    ''' <summary>
    ''' Any style other than Hi or Low leaves the default return, so the deduction is 0.
    ''' </summary>
    Private Function channelVertDeductWall() As Single
        If atWall = m3dPanel.PanelStyles.Hi Then channelVertDeductWall = 0.75
        If atWall = m3dPanel.PanelStyles.Low Then channelVertDeductWall = 0.375
    End Function
    Private Function channelVertDeductBtm() As Single
        If atBtm = m3dPanel.PanelStyles.Hi Then channelVertDeductBtm = 0.75 'cio157
        If atBtm = m3dPanel.PanelStyles.Low Then channelVertDeductBtm = 0.375 'cio157
    End Function
    ''' <summary>
    ''' With a threshold the bottom deduction is a fixed 0.625 whatever atBtm is; without one it
    ''' equals channelVertDeductBtm.
    ''' </summary>
    Private Function channelVertTholdDeductBtm() As Single
        If threshold Then
            channelVertTholdDeductBtm = 0.625 'cio157 channelThresholdReduction
        Else
            channelVertTholdDeductBtm = channelVertDeductBtm()
        End If
    End Function

    ''' <summary>
    ''' Header and Zclip tops also deduct; any other top style returns 0.
    ''' </summary>
    Private Function channelVertDeductTop() As Single
        If atTop = m3dPanel.PanelStyles.Hi Then channelVertDeductTop = 0.75
        If atTop = m3dPanel.PanelStyles.Low Then channelVertDeductTop = 0.375
        If atTop = m3dPanel.PanelStyles.Header Then channelVertDeductTop = 0.625
        If atTop = m3dPanel.PanelStyles.Zclip Then channelVertDeductTop = 0.875 'cio41
    End Function

    ''' <summary>
    ''' Returns the end-angle text for a cut: "0" for a missing or flat panel, otherwise the signed
    ''' bisector followed by "H".
    ''' </summary>
    Private Function channelMiterCutH(p As m3dPanel.PanelDims) As String
        Dim ret As Single
        ret = 0
        If p Is Nothing Then
            ' The Single 0 is returned as the string "0", matching the 0 written directly
            ' elsewhere.
            Return 0
        Else
            If p.pAngle = 0 Then
                Return 0
            Else
                'use bisector
                ret = (180 - Math.Abs(p.pAngle)) / 2
                If p.pIndex = 0 And ret > 0 Then ret *= 2 'full miter for wall panel
                If p.pAngle < 0 Then ret = -ret
                Return ret & "H"
            End If
        End If
    End Function
    ''' <summary>
    ''' Returns channelVertDeductBtm, so seats are lengthened by the same amount the bottom channel
    ''' is set back.
    ''' </summary>
    Private Function channelRiseAdderForSeat() As Single

        'cio116, 127
        channelRiseAdderForSeat += channelVertDeductBtm()

    End Function

    ''' <summary>
    ''' Extra length a horizontal cut needs for mitred ends: the door side uses this panel's half
    ''' angle, and the far side uses the next panel in the same Left or Right array.
    ''' </summary>
    Function channelMiterAdderH(p As m3dPanel.PanelDims, adjustDoorSide As Boolean, adjustFarSide As Boolean) As Single

        Dim thisPanelAngle As Single

        If p Is Nothing Then Return 0
        thisPanelAngle = (180 - Math.Abs(p.pAngle)) / 2
        If p.pAngle = 0 Then thisPanelAngle = thisPanelAngle = 0
        If p.sMiter = "Fully Miter This Panel" And p.pIndex = 0 Then
            thisPanelAngle *= 2
        End If

        'CIO16

        'Door side
        If adjustDoorSide Then
            'get one half of deduct miter .. 1/16
            If dedOutside And thisPanelAngle > 0 Then
                ' With dedOutside any positive half angle adds a flat 1/16; otherwise the two
                ' checks below stack, so 35 or more adds 0.25 and 15 to under 35 adds 0.125.
                channelMiterAdderH += 0.0625 '1/16'
            Else
                If thisPanelAngle >= 35 Then channelMiterAdderH += 0.125 '9l1
                If thisPanelAngle >= 15 Then channelMiterAdderH += 0.125 '9l1
            End If

            ' An adjusting panel adds 2 on the side where it sits.
            If p.pADJ Then channelMiterAdderH += 2 'CIO85
        End If

        'other side 
        'CIO85
        If p.pLocation = m3dPanel.iLoc.iLeft Then
            ' The far side is looked at only when asked, when pIndex is below 2 and a next panel
            ' exists, and only if that panel is angled.
            If (p.pIndex < 2 AndAlso LeftPanel(p.pIndex + 1) IsNot Nothing) AndAlso adjustFarSide Then
                If LeftPanel(p.pIndex + 1).pAngle <> 0 Then
                    Dim tpa As Single
                    tpa = (180 - Math.Abs(LeftPanel(p.pIndex + 1).pAngle)) / 2
                    If dedOutside And tpa > 0 Then
                        channelMiterAdderH += 0.0625 '1/16'
                    Else
                        If tpa >= 35 Then channelMiterAdderH += 0.125 '9l1
                        If tpa >= 15 Then channelMiterAdderH += 0.125 '9l1
                    End If
                    If LeftPanel(p.pIndex + 1).pADJ Then channelMiterAdderH += 2 'CIO85
                End If
            End If
        Else 'right
            If (p.pIndex < 2 AndAlso RightPanel(p.pIndex + 1) IsNot Nothing) AndAlso adjustFarSide Then
                If RightPanel(p.pIndex + 1).pAngle <> 0 Then
                    Dim tpa As Single
                    ' Next panel angle 135 gives tpa 22.5, which adds 0.125 without dedOutside;
                    ' angle 90 gives tpa 45, which adds 0.25.
                    tpa = (180 - Math.Abs(RightPanel(p.pIndex + 1).pAngle)) / 2
                    If dedOutside And tpa > 0 Then
                        channelMiterAdderH += 0.0625 '1/16'
                    Else
                        If tpa >= 35 Then channelMiterAdderH += 0.125 '9l1
                        If tpa >= 15 Then channelMiterAdderH += 0.125 '9l1
                    End If
                    If RightPanel(p.pIndex + 1).pADJ Then channelMiterAdderH += 2 'CIO85
                End If
            End If
        End If
    End Function

End Module
