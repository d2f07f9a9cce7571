' Builds the vertical framing parts for an enclosure: the jambs beside the door, the posts between
' panels, the step jambs and the end pieces at each wall, for both the left and the right panel
' runs. Each length comes from fullJambHeightDeduct or buttJambHeightDeduct applied to a panel or
' door height. A piece is either wrapped by itm into one of the module-level lists (_W_Jamb,
' _H_Post, _AD_Post, _35_Post, _90_Snap, _S_Jamb, _B_Thold) or written straight to the Hardware
' BOM through addBOMitem, usually with a rip note. Every rip sets the shared hasRip flag, and
' addVerticalBead is called alongside most pieces. The door jambs are done first, then the left
' array, then the right array, which mirrors the left.
Partial Module mAtlanticPartsCalc

    ''' <summary>
    ''' Reads DoorPanel, LeftPanel, RightPanel and the Atl* option settings, so all of these must be
    ''' filled in before the call. It returns nothing; its results are only the list additions, the
    ''' BOM lines and hasRip.
    ''' </summary>
    Private Sub calculatePosts()

        ' The jambs against the walls on either side of the door are only produced when a door
        ' exists and has a positive height.
        If noDoor = False And dbl(DoorPanel.pHeight) > 0 Then

            ' The door meets the left wall directly only when the first left slot is empty;
            ' otherwise the left-panel loop supplies that side's pieces.
            If LeftPanel(0) Is Nothing Then
                ' The wall plumb outage is compared by magnitude: an outage of -0.5 gives 0.5,
                ' which is at least 0.375, so a ripped channel is listed instead of a standard
                ' wall jamb, while 0.3 falls through to the angle-wall options.
                If Math.Abs(dblVOutage(DoorPanel.plumbLW)) >= 0.375 Then
                    Dim text As String = "- " & Frac(fullJambHeightDeduct(DoorPanel.pHeight))
                    hasRip = True
                    ' The rip note combines the outage size, the side and the text returned by
                    ' FullRipInstruction for the same plumb measurement.
                    Dim comments As String = " **Rip For " & Frac(Math.Abs(dblVOutage(DoorPanel.plumbLW))) & """ L wall outage" & FullRipInstruction(DoorPanel.plumbLW)
                    addBOMitem(Hardware, E_CHP() + colorSuffixAtl(False), toFT2(fullJambHeightDeduct(DoorPanel.pHeight)), 0, comments, text, True, "", "")
                ElseIf AtlAngleWallL = AtlAngleWallOpts.custRip Then
                    Dim text As String = "- " & Frac(fullJambHeightDeduct(DoorPanel.pHeight))
                    addBOMitem(Hardware, E_CHP() & colorSuffixAtl(False), toFT2(fullJambHeightDeduct(DoorPanel.pHeight)), 0, "", text, True, "", "")
                ElseIf AtlAngleWallL = AtlAngleWallOpts.rip45 Or AtlAngleWallL = AtlAngleWallOpts.rip22 Then
                    Dim text As String = "- " & Frac(fullJambHeightDeduct(DoorPanel.pHeight))
                    hasRip = True
                    Dim comments As String = " **Rip " & HPost_Miter(AtlAngleWallL) & " L Angle Wall"
                    addBOMitem(Hardware, E_CHP() & colorSuffixAtl(False), toFT2(fullJambHeightDeduct(DoorPanel.pHeight)), 0, comments, text, True, "", "")
                Else
                    ' A plumb wall with no angle-wall option gets an ordinary wall jamb at the
                    ' door's left height.
                    _W_Jamb.Add(itm(fullJambHeightDeduct(DoorPanel.pHeight), "", "", ""))
                End If
            End If
            ' This is the mirror of the left side, using the door's second height (pHeight2) and
            ' the right-wall plumb reading.
            If RightPanel(0) Is Nothing Then
                If Math.Abs(dblVOutage(DoorPanel.plumbRW)) >= 0.375 Then
                    Dim text As String = "- " & Frac(fullJambHeightDeduct(DoorPanel.pHeight2))
                    hasRip = True
                    Dim comments As String = " **Rip For " & Frac(Math.Abs(dblVOutage(DoorPanel.plumbRW))) & """ R wall outage" & FullRipInstruction(DoorPanel.plumbRW)
                    addBOMitem(Hardware, E_CHP() + colorSuffixAtl(False), toFT2(fullJambHeightDeduct(DoorPanel.pHeight2)), 0, comments, text, True, "", "")
                ElseIf AtlAngleWallR = AtlAngleWallOpts.custRip Then
                    Dim text As String = "- " & Frac(fullJambHeightDeduct(DoorPanel.pHeight2))
                    addBOMitem(Hardware, E_CHP() & colorSuffixAtl(False), toFT2(fullJambHeightDeduct(DoorPanel.pHeight2)), 0, "", text, True, "", "")
                ElseIf AtlAngleWallR = AtlAngleWallOpts.rip45 Or AtlAngleWallR = AtlAngleWallOpts.rip22 Then
                    Dim text As String = "- " & Frac(fullJambHeightDeduct(DoorPanel.pHeight2))
                    hasRip = True
                    Dim comments As String = " **Rip " & HPost_Miter(AtlAngleWallR) & " R Angle Wall"
                    addBOMitem(Hardware, E_CHP() & colorSuffixAtl(False), toFT2(fullJambHeightDeduct(DoorPanel.pHeight2)), 0, comments, text, True, "", "")
                Else
                    _W_Jamb.Add(itm(fullJambHeightDeduct(DoorPanel.pHeight2), "", "", ""))
                End If
            End If
        End If

        ' This flag is carried across loop iterations. It is set when a short (non-full-height)
        ' panel starts a run and is cleared only by a starting panel that is a notch, and it
        ' switches later butt heights from the "L" deduction to the plain one.
        Dim barHasStartedL As Boolean = False
        ' Empty slots anywhere in the array are skipped, so the index i can be ahead of the count
        ' of real panels.
        For i As Integer = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then
                With LeftPanel(i)
                    ' A return on an angled wall always gets an adjustable post at full jamb
                    ' height plus a channel ripped to half height, so hasRip is set on both
                    ' branches.
                    If .pName = "Angled Wall - Return" Then
                        _AD_Post.Add(itm(fullJambHeightDeduct(.pHeight), "", "", ""))
                        Dim comments As String = " **Rip to 1/2 tall"
                        ' Before a buttress, the ripped piece is shortened to the buttress jamb
                        ' and then lengthened by the next panel's rise. For example, a full jamb
                        ' of 72, a buttress jamb of 36 and a rise of 2 give 72 - 36 + 2 = 38. This
                        ' reads LeftPanel(i + 1), so that slot must hold a panel.
                        If nextPanelIsButtress(LeftPanel(i)) Then
                            Dim ht As Single = fullJambHeightDeduct(.pHeight) - buttJambHeightDeduct(.pHeight, "L") + LeftPanel(i + 1).pRise1
                            Dim text As String = "- " & Frac(ht)
                            hasRip = True
                            addBOMitem(Hardware, "E-BTH-156-" & colorSuffixAtl(False), toFT2(ht), 0, comments, text, True, "", "")
                        Else
                            Dim ht As Single = fullJambHeightDeduct(.pHeight)
                            Dim text As String = "- " & Frac(ht)
                            hasRip = True
                            addBOMitem(Hardware, "E-BTH-156-" & colorSuffixAtl(False), toFT2(ht), 0, comments, text, True, "", "")
                        End If
                        ' The first slot gets no bead from this branch.
                        If i > 0 Then addVerticalBead(.pHeight)
                    Else
                        ' Full-height panels get posts sized from their full jamb height; every
                        ' other panel falls to the buttress branch further down.
                        If isFullheightPanel(.pType) Then
                            ' A post is placed when this panel starts a new height or when
                            ' buttresses are not glazed; otherwise the previous panel's post is
                            ' shared.
                            If prevPanelIsSameHeight(LeftPanel(i)) = False Or AtlButtGlazed = False Then
                                ' The first inline panel, with no door but a nonzero door width,
                                ' gets its jamb as a BOM item marked as not wall mounted instead
                                ' of a plain wall jamb.
                                If .pAngle = 0 And .pIndex = 0 And noDoor And DoorPanel.pWidth > 0 Then
                                    Dim ht As Single = fullJambHeightDeduct(.pHeight)
                                    Dim textHt As String = "- " & Frac(ht)
                                    Dim comments As String = "** NO HOLES, Not wall mounted"
                                    addBOMitem(Hardware, E_WJ() + colorSuffixAtl(False), toFT2(ht), 0, comments, textHt, True, "", "")
                                ElseIf .pAngle = 0 And .pIndex = 0 And noDoor Then
                                    _W_Jamb.Add(itm(fullJambHeightDeduct(.pHeight), "", "", ""))
                                ' On the left side, a door hinged on the right with the standard
                                ' strike gets a hinge post next to it. If the hinge is on the
                                ' right and the strike is not standard, none of the first four
                                ' cases match, and the inline first panel adds only the bead
                                ' below.
                                ElseIf .pAngle = 0 And .pIndex = 0 And noDoor = False And DoorPanel.mHingeLocation = iLoc.iDoorRight And AtlStrikeOpt = AtlStrikeOpts.Standard Then
                                    _H_Post.Add(itm(fullJambHeightDeduct(.pHeight), "", "", ""))
                                ' A left-hinged door always gets a hinge post here, with no check
                                ' of noDoor.
                                ElseIf .pAngle = 0 And .pIndex = 0 And DoorPanel.mHingeLocation = iLoc.iDoorLeft Then
                                    _H_Post.Add(itm(fullJambHeightDeduct(.pHeight), "", "", ""))
                                ' Inline panels after the first add a bead here and again after
                                ' the If, giving two beads per panel.
                                ElseIf .pAngle = 0 And .pIndex > 0 Then
                                    _H_Post.Add(itm(fullJambHeightDeduct(.pHeight), "", "", ""))
                                    addVerticalBead(.pHeight)
                                ElseIf .pAngle <> 0 And .pADJ Then
                                    _AD_Post.Add(itm(fullJambHeightDeduct(.pHeight), "", "", ""))
                                    If .pIndex > 0 Then addVerticalBead(.pHeight)
                                ElseIf Math.Abs(.pAngle) = 135 Then
                                    _35_Post.Add(itm(fullJambHeightDeduct(.pHeight), "", "", ""))
                                    If .pIndex > 0 Then addVerticalBead(.pHeight)
                                ElseIf Math.Abs(.pAngle) = 90 Then
                                    _90_Snap.Add(itm(fullJambHeightDeduct(.pHeight), "", "", ""))
                                    _W_Jamb.Add(itm(fullJambHeightDeduct(.pHeight), "", "", ""))
                                    If .pIndex > 0 Then addVerticalBead(.pHeight)
                                End If
                                ' A bead is added for every panel that reaches this block,
                                ' whichever post case matched or even if none matched.
                                addVerticalBead(.pHeight)
                            End If
                            ' When the next panel changes height and this is not the last panel, a
                            ' wall jamb is placed on the step, but only if the next panel's rise
                            ' outage is under 0.25. A larger outage is handled as a ripped channel
                            ' when that next panel is processed.
                            If isNotchPanel(.pType) = False AndAlso nextPanelIsSameHeight(LeftPanel(i)) = False AndAlso .lastPanelLeft = False Then
                                ' lastPanelLeft being false is taken to mean that slot i + 1
                                ' exists in the array; the IsNot Nothing test only covers an empty
                                ' slot.
                                If LeftPanel(i + 1) IsNot Nothing Then
                                    If Math.Abs(dblVOutage(LeftPanel(i + 1).plumbR1)) < 0.25 Then _W_Jamb.Add(itm(fullJambHeightDeduct(.pHeight2), "", "", ""))
                                End If
                                addVerticalBead(.pHeight)
                            ElseIf isNotchPanel(.pType) = True AndAlso nextPanelIsSameHeight(LeftPanel(i)) = False AndAlso .lastPanelLeft = False Then
                                If LeftPanel(i + 1) IsNot Nothing Then
                                    If Math.Abs(dblVOutage(LeftPanel(i + 1).plumbR1)) < 0.25 Then _W_Jamb.Add(itm(buttJambHeightDeduct(.pHeight2, "L"), "", "", ""))
                                End If
                                addVerticalBead(.pHeight)
                            End If
                            ' The last panel on the left meets the wall, so it gets the same
                            ' angle-wall treatment as a bare door jamb, sized from its second
                            ' height.
                            If .lastPanelLeft Then
                                Dim ht As Single = fullJambHeightDeduct(.pHeight2)
                                If isNotchPanel(.pType) = True Then ht = buttJambHeightDeduct(.pHeight2, "L")
                                ' For custom rip the end piece becomes a hinge post, for 45 or 22
                                ' it becomes a ripped channel, and in every other case it is a
                                ' wall jamb.
                                If AtlAngleWallL = AtlAngleWallOpts.custRip Then
                                    _H_Post.Add(itm(ht, "", "", ""))
                                ElseIf AtlAngleWallL = AtlAngleWallOpts.rip45 Or AtlAngleWallL = AtlAngleWallOpts.rip22 Then
                                    Dim text As String = "- " & Frac(ht)
                                    hasRip = True
                                    Dim comments As String = " **Rip " & HPost_Miter(AtlAngleWallL) & " L Angle Wall"
                                    addBOMitem(Hardware, E_CHP() & colorSuffixAtl(False), toFT2(ht), 0, comments, text, True, "", "")
                                Else
                                    _W_Jamb.Add(itm(ht, "", "", ""))
                                End If
                                addVerticalBead(.pHeight)
                            End If
                        Else
                            ' This buttress panel starts a new run because its height differs from
                            ' the panel before it.
                            If prevPanelIsSameHeight(LeftPanel(i)) = False Then
                                ' The first left panel takes its jamb length from the door's
                                ' height, not its own. A rise outage of 0.25 or more turns that
                                ' jamb into a ripped channel.
                                If i = 0 And Math.Abs(dblVOutage(LeftPanel(i).plumbR1)) < 0.25 Then
                                    _W_Jamb.Add(itm(fullJambHeightDeduct(DoorPanel.pHeight), "", "", ""))
                                ElseIf i = 0 And Math.Abs(dblVOutage(LeftPanel(i).plumbR1)) >= 0.25 Then
                                    Dim text As String = "- " & Frac(fullJambHeightDeduct(DoorPanel.pHeight))
                                    hasRip = True
                                    ' The rise rip instruction is given the panel rise minus the
                                    ' bottom curb deduction from channelVertCurbDeductBtm.
                                    Dim comments As String = " **Rip For " & Frac(Math.Abs(dblVOutage(LeftPanel(i).plumbR1))) & """ Rise outage" & RiseRipInstruction(LeftPanel(i).plumbR1, LeftPanel(i).pRise1 - channelVertCurbDeductBtm())
                                    addBOMitem(Hardware, E_CHP() + colorSuffixAtl(False), toFT2(fullJambHeightDeduct(DoorPanel.pHeight)), 0, comments, text, True, "", "")
                                ElseIf i > 0 And Math.Abs(dblVOutage(LeftPanel(i).plumbR1)) >= 0.25 And prevPanelIsFullHeight(LeftPanel(i)) Then
                                    Dim text As String = "- " & Frac(fullJambHeightDeduct(LeftPanel(i - 1).pHeight2))
                                    hasRip = True
                                    Dim comments As String = " **Rip For " & Frac(Math.Abs(dblVOutage(LeftPanel(i).plumbR1))) & """ Rise outage" & RiseRipInstruction(LeftPanel(i).plumbR1, LeftPanel(i).pRise1 - channelVertCurbDeductBtm())
                                    addBOMitem(Hardware, E_CHP() + colorSuffixAtl(False), toFT2(fullJambHeightDeduct(LeftPanel(i - 1).pHeight2)), 0, comments, text, True, "", "")
                                ElseIf i > 0 And Math.Abs(dblVOutage(LeftPanel(i).plumbR1)) >= 0.25 And prevPanelIsFullHeight(LeftPanel(i)) = False Then
                                    Dim text As String = "- " & Frac(buttJambHeightDeduct(LeftPanel(i - 1).pHeight2))
                                    hasRip = True
                                    Dim comments As String = " **Rip For " & Frac(Math.Abs(dblVOutage(LeftPanel(i).plumbR1))) & """ Rise outage" & RiseRipInstruction(LeftPanel(i).plumbR1, LeftPanel(i).pRise1)
                                    addBOMitem(Hardware, E_CHP() + colorSuffixAtl(False), toFT2(fullJambHeightDeduct(LeftPanel(i - 1).pHeight2)), 0, comments, text, True, "", "")
                                End If
                                ' One step jamb is added for each step count in pStep; a count of
                                ' zero or less adds none.
                                For stepNo As Integer = 1 To .pStep
                                    _S_Jamb.Add(itm(buttJambHeightDeduct(.pHeight), "", "", ""))
                                Next
                                ' This outage test is signed. A +0.5 outage still adds the extra
                                ' step jamb, while -0.3 does not, so an angle-0 panel with that
                                ' outage gets no extra piece from this chain.
                                If .pAngle = 0 And dblVOutage(LeftPanel(i).plumbR1) > -0.25 Then
                                    _S_Jamb.Add(itm(buttJambHeightDeduct(.pHeight), "", "", ""))
                                ' Angled buttresses pair their post with a buttress threshold
                                ' piece; the 90-degree case adds only the snap.
                                ElseIf .pAngle <> 0 And .pADJ Then
                                    _AD_Post.Add(itm(buttJambHeightDeduct(.pHeight), "", "", ""))
                                    _B_Thold.Add(itm(buttJambHeightDeduct(.pHeight), "", "", ""))
                                ElseIf Math.Abs(.pAngle) = 135 Then
                                    _35_Post.Add(itm(buttJambHeightDeduct(.pHeight), "", "", ""))
                                    _B_Thold.Add(itm(buttJambHeightDeduct(.pHeight), "", "", ""))
                                ElseIf Math.Abs(.pAngle) = 90 Then
                                    _90_Snap.Add(itm(buttJambHeightDeduct(.pHeight), "", "", ""))
                                End If
                                ' Notch panels do not start a bar, so later panels keep the "L"
                                ' deduction.
                                barHasStartedL = True
                                If isNotchPanel(.pType) Then barHasStartedL = False
                                addVerticalBead(.pHeight)
                            Else
                                ' A panel that continues a run at the same height adds posts only
                                ' when buttresses are not glazed; glazed runs add nothing here.
                                If AtlButtGlazed = False Then
                                    Dim ht As Single = buttJambHeightDeduct(.pHeight, "L")
                                    ' Once a bar has started, the plain buttress deduction
                                    ' replaces the "L" one.
                                    If barHasStartedL Then ht = buttJambHeightDeduct(.pHeight)
                                    If .pAngle = 0 Then
                                        _H_Post.Add(itm(ht, "", "", ""))
                                    ElseIf .pAngle <> 0 And .pADJ Then
                                        _AD_Post.Add(itm(ht, "", "", ""))
                                    ElseIf Math.Abs(.pAngle) = 135 Then
                                        _35_Post.Add(itm(ht, "", "", ""))
                                    ElseIf Math.Abs(.pAngle) = 90 Then
                                        _90_Snap.Add(itm(ht, "", "", ""))
                                        _W_Jamb.Add(itm(ht, "", "", ""))
                                    End If
                                    addVerticalBead(.pHeight)
                                    ' Each continuing unglazed panel adds two beads.
                                    addVerticalBead(.pHeight)
                                End If
                            End If

                            ' In VB, And binds tighter than Or, so this reads as (new height and
                            ' not a notch) or bar started. In that case the step jamb depends on
                            ' the next panel's outage; otherwise a wall jamb with the "L"
                            ' deduction is always added.
                            If nextPanelIsSameHeight(LeftPanel(i)) = False And .lastPanelLeft = False Then
                                If prevPanelIsSameHeight(LeftPanel(i)) = False And isNotchPanel(.pType) = False Or barHasStartedL Then
                                    If LeftPanel(i + 1) IsNot Nothing Then
                                        If Math.Abs(dblVOutage(LeftPanel(i + 1).plumbR1)) < 0.25 Then _W_Jamb.Add(itm(buttJambHeightDeduct(.pHeight2), "", "", ""))
                                    End If
                                Else
                                    _W_Jamb.Add(itm(buttJambHeightDeduct(.pHeight2, "L"), "", "", ""))
                                End If
                                addVerticalBead(.pHeight2)
                            End If
                            ' The end against the left wall uses the "L" deduction unless the same
                            ' condition as above selects the plain buttress deduction, and then
                            ' applies the angle-wall choice.
                            If .lastPanelLeft Then
                                Dim ht As Single = buttJambHeightDeduct(.pHeight2, "L")
                                If (prevPanelIsSameHeight(LeftPanel(i)) = False And isNotchPanel(.pType) = False) Or barHasStartedL Then
                                    ht = buttJambHeightDeduct(.pHeight2)
                                End If
                                If AtlAngleWallL = AtlAngleWallOpts.custRip Then
                                    _H_Post.Add(itm(ht, "", "", ""))
                                ElseIf AtlAngleWallL = AtlAngleWallOpts.rip45 Or AtlAngleWallL = AtlAngleWallOpts.rip22 Then
                                    Dim text As String = "- " & Frac(ht)
                                    hasRip = True
                                    Dim comments As String = " **Rip " & HPost_Miter(AtlAngleWallL) & " L Angle Wall"
                                    addBOMitem(Hardware, E_CHP() & colorSuffixAtl(False), toFT2(ht), 0, comments, text, True, "", "")
                                Else
                                    _W_Jamb.Add(itm(ht, "", "", ""))
                                End If
                                ' Buttress ends take their bead from the second height, while
                                ' full-height ends use pHeight.
                                addVerticalBead(.pHeight2)
                            End If
                        End If
                    End If
                End With
            End If
        Next

        ' The right side keeps its own bar flag, so a run started on the left has no effect on
        ' right-side heights.
        Dim barHasStartedR As Boolean = False
        ' This loop mirrors the left loop with "R" deductions, the lastPanelRight flag,
        ' AtlAngleWallR and the door hinge sides swapped.
        For i As Integer = 0 To UBound(RightPanel)
            If RightPanel(i) IsNot Nothing Then
                With RightPanel(i)
                    If .pName = "Angled Wall - Return" Then
                        _AD_Post.Add(itm(fullJambHeightDeduct(.pHeight), "", "", ""))
                        Dim comments As String = " **Rip to 1/2 tall"
                        If nextPanelIsButtress(RightPanel(i)) Then
                            ' Same as the left return: the full jamb minus the right buttress jamb
                            ' plus the next panel's rise, which needs RightPanel(i + 1) to hold a
                            ' panel.
                            Dim ht As Single = fullJambHeightDeduct(.pHeight) - buttJambHeightDeduct(.pHeight, "R") + RightPanel(i + 1).pRise1
                            Dim text As String = "- " & Frac(ht)
                            hasRip = True
                            addBOMitem(Hardware, "E-BTH-156-" + colorSuffixAtl(False), toFT2(ht), 0, comments, text, True, "", "")
                        Else
                            Dim ht As Single = fullJambHeightDeduct(.pHeight)
                            Dim text As String = "- " & Frac(ht)
                            hasRip = True
                            addBOMitem(Hardware, "E-BTH-156-" + colorSuffixAtl(False), toFT2(ht), 0, comments, text, True, "", "")
                        End If
                        If i > 0 Then addVerticalBead(.pHeight)
                    Else
                        If isFullheightPanel(.pType) Then
                            ' Posts are added under the same rule as on the left: a new height, or
                            ' unglazed buttresses.
                            If prevPanelIsSameHeight(RightPanel(i)) = False Or AtlButtGlazed = False Then
                                If .pAngle = 0 And .pIndex = 0 And noDoor And DoorPanel.pWidth > 0 Then
                                    Dim ht As Single = fullJambHeightDeduct(.pHeight)
                                    Dim textHt As String = "- " & Frac(ht)
                                    Dim comments As String = "** NO HOLES, Not wall mounted"
                                    addBOMitem(Hardware, E_WJ() + colorSuffixAtl(False), toFT2(ht), 0, comments, textHt, True, "", "")
                                ElseIf .pAngle = 0 And .pIndex = 0 And noDoor Then
                                    _W_Jamb.Add(itm(fullJambHeightDeduct(.pHeight), "", "", ""))
                                ' The hinge test is reversed from the left side: a left-hinged
                                ' door with the standard strike puts the hinge post on the right
                                ' panel.
                                ElseIf .pAngle = 0 And .pIndex = 0 And noDoor = False And DoorPanel.mHingeLocation = iLoc.iDoorLeft And AtlStrikeOpt = AtlStrikeOpts.Standard Then
                                    _H_Post.Add(itm(fullJambHeightDeduct(.pHeight), "", "", ""))
                                ' A right-hinged door always gets this hinge post, again with no
                                ' noDoor check.
                                ElseIf .pAngle = 0 And .pIndex = 0 And DoorPanel.mHingeLocation = iLoc.iDoorRight Then
                                    _H_Post.Add(itm(fullJambHeightDeduct(.pHeight), "", "", ""))
                                ElseIf .pAngle = 0 And .pIndex > 0 Then
                                    _H_Post.Add(itm(fullJambHeightDeduct(.pHeight), "", "", ""))
                                    addVerticalBead(.pHeight)
                                ElseIf .pAngle <> 0 And .pADJ Then
                                    _AD_Post.Add(itm(fullJambHeightDeduct(.pHeight), "", "", ""))
                                    If .pIndex > 0 Then addVerticalBead(.pHeight)
                                ElseIf Math.Abs(.pAngle) = 135 Then
                                    _35_Post.Add(itm(fullJambHeightDeduct(.pHeight), "", "", ""))
                                    If .pIndex > 0 Then addVerticalBead(.pHeight)
                                ElseIf Math.Abs(.pAngle) = 90 Then
                                    _90_Snap.Add(itm(fullJambHeightDeduct(.pHeight), "", "", ""))
                                    _W_Jamb.Add(itm(fullJambHeightDeduct(.pHeight), "", "", ""))
                                    If .pIndex > 0 Then addVerticalBead(.pHeight)
                                End If
                                ' As on the left, every panel reaching this block adds one bead,
                                ' and inline panels after the first add two.
                                addVerticalBead(.pHeight)
                            End If
                            ' The step jamb toward a different-height next panel is added only
                            ' when that panel's rise outage is under 0.25.
                            If isNotchPanel(.pType) = False AndAlso nextPanelIsSameHeight(RightPanel(i)) = False AndAlso .lastPanelRight = False Then
                                If RightPanel(i + 1) IsNot Nothing Then
                                    If Math.Abs(dblVOutage(RightPanel(i + 1).plumbR1)) < 0.25 Then _W_Jamb.Add(itm(fullJambHeightDeduct(.pHeight2), "", "", ""))
                                End If
                                addVerticalBead(.pHeight)
                            ElseIf isNotchPanel(.pType) = True AndAlso nextPanelIsSameHeight(RightPanel(i)) = False AndAlso .lastPanelRight = False Then
                                If RightPanel(i + 1) IsNot Nothing Then
                                    If Math.Abs(dblVOutage(RightPanel(i + 1).plumbR1)) < 0.25 Then _W_Jamb.Add(itm(buttJambHeightDeduct(.pHeight2, "R"), "", "", ""))
                                End If
                                addVerticalBead(.pHeight)
                            End If
                            ' The wall end on the right uses AtlAngleWallR and the "R" notch
                            ' deduction.
                            If .lastPanelRight Then
                                Dim ht As Single = fullJambHeightDeduct(.pHeight2)
                                If isNotchPanel(.pType) = True Then ht = buttJambHeightDeduct(.pHeight2, "R")
                                If AtlAngleWallR = AtlAngleWallOpts.custRip Then
                                    _H_Post.Add(itm(ht, "", "", ""))
                                ElseIf AtlAngleWallR = AtlAngleWallOpts.rip45 Or AtlAngleWallR = AtlAngleWallOpts.rip22 Then
                                    Dim text As String = "- " & Frac(ht)
                                    hasRip = True
                                    Dim comments As String = " **Rip " & HPost_Miter(AtlAngleWallR) & " R Angle Wall"
                                    addBOMitem(Hardware, E_CHP() & colorSuffixAtl(False), toFT2(ht), 0, comments, text, True, "", "")
                                Else
                                    _W_Jamb.Add(itm(ht, "", "", ""))
                                End If
                                addVerticalBead(.pHeight)
                            End If
                        Else
                            ' This starts a right buttress run, with the same rise-outage cases as
                            ' on the left.
                            If prevPanelIsSameHeight(RightPanel(i)) = False Then

                                ' The first right panel is sized from the door's second height.
                                If i = 0 And Math.Abs(dblVOutage(RightPanel(i).plumbR1)) < 0.25 Then
                                    _W_Jamb.Add(itm(fullJambHeightDeduct(DoorPanel.pHeight2), "", "", ""))
                                ElseIf i = 0 And Math.Abs(dblVOutage(RightPanel(i).plumbR1)) >= 0.25 Then
                                    Dim text As String = "- " & Frac(fullJambHeightDeduct(DoorPanel.pHeight2))
                                    hasRip = True
                                    Dim comments As String = " **Rip For " & Frac(Math.Abs(dblVOutage(RightPanel(i).plumbR1))) & """ Rise outage" & RiseRipInstruction(RightPanel(i).plumbR1, RightPanel(i).pRise1 - channelVertCurbDeductBtm())
                                    addBOMitem(Hardware, E_CHP() + colorSuffixAtl(False), toFT2(fullJambHeightDeduct(DoorPanel.pHeight2)), 0, comments, text, True, "", "")
                                ElseIf i > 0 And Math.Abs(dblVOutage(RightPanel(i).plumbR1)) >= 0.25 And prevPanelIsFullHeight(RightPanel(i)) Then
                                    Dim text As String = "- " & Frac(fullJambHeightDeduct(RightPanel(i - 1).pHeight2))
                                    hasRip = True
                                    Dim comments As String = " **Rip For " & Frac(Math.Abs(dblVOutage(RightPanel(i).plumbR1))) & """ Rise outage" & RiseRipInstruction(RightPanel(i).plumbR1, RightPanel(i).pRise1 - channelVertCurbDeductBtm())
                                    addBOMitem(Hardware, E_CHP() + colorSuffixAtl(False), toFT2(fullJambHeightDeduct(RightPanel(i - 1).pHeight2)), 0, comments, text, True, "", "")
                                ElseIf i > 0 And Math.Abs(dblVOutage(RightPanel(i).plumbR1)) >= 0.25 And prevPanelIsFullHeight(RightPanel(i)) = False Then
                                    Dim text As String = "- " & Frac(buttJambHeightDeduct(RightPanel(i - 1).pHeight2))
                                    hasRip = True
                                    ' As on the left, the label uses the buttress deduction, the
                                    ' BOM length uses the full deduction, and the rise has no curb
                                    ' deduction.
                                    Dim comments As String = " **Rip For " & Frac(Math.Abs(dblVOutage(RightPanel(i).plumbR1))) & """ Rise outage" & RiseRipInstruction(RightPanel(i).plumbR1, RightPanel(i).pRise1)
                                    addBOMitem(Hardware, E_CHP() + colorSuffixAtl(False), toFT2(fullJambHeightDeduct(RightPanel(i - 1).pHeight2)), 0, comments, text, True, "", "")
                                End If

                                ' The step jamb count follows pStep exactly as on the left.
                                For stepNo As Integer = 1 To .pStep
                                    _S_Jamb.Add(itm(buttJambHeightDeduct(.pHeight), "", "", ""))
                                Next
                                ' The signed outage test matches the left: only outages above
                                ' -0.25 add the extra step jamb.
                                If .pAngle = 0 And dblVOutage(RightPanel(i).plumbR1) > -0.25 Then
                                    _S_Jamb.Add(itm(buttJambHeightDeduct(.pHeight), "", "", ""))
                                ElseIf .pAngle <> 0 And .pADJ Then
                                    _AD_Post.Add(itm(buttJambHeightDeduct(.pHeight), "", "", ""))
                                    _B_Thold.Add(itm(buttJambHeightDeduct(.pHeight), "", "", ""))
                                ElseIf Math.Abs(.pAngle) = 135 Then
                                    _35_Post.Add(itm(buttJambHeightDeduct(.pHeight), "", "", ""))
                                    _B_Thold.Add(itm(buttJambHeightDeduct(.pHeight), "", "", ""))
                                ElseIf Math.Abs(.pAngle) = 90 Then
                                    _90_Snap.Add(itm(buttJambHeightDeduct(.pHeight), "", "", ""))
                                End If
                                ' A notch panel leaves the right bar flag cleared.
                                barHasStartedR = True
                                If isNotchPanel(.pType) Then barHasStartedR = False
                                addVerticalBead(.pHeight)
                            Else
                                ' The height is computed before the glaze check here; glazed runs
                                ' compute it but add nothing.
                                Dim ht As Single = buttJambHeightDeduct(.pHeight, "R")
                                If barHasStartedR = True Then ht = buttJambHeightDeduct(.pHeight)
                                If AtlButtGlazed = False Then
                                    If .pAngle = 0 Then
                                        _H_Post.Add(itm(ht, "", "", ""))
                                    ElseIf .pAngle <> 0 And .pADJ Then
                                        _AD_Post.Add(itm(ht, "", "", ""))
                                    ElseIf Math.Abs(.pAngle) = 135 Then
                                        _35_Post.Add(itm(ht, "", "", ""))
                                    ElseIf Math.Abs(.pAngle) = 90 Then
                                        _90_Snap.Add(itm(ht, "", "", ""))
                                        _W_Jamb.Add(itm(ht, "", "", ""))
                                    End If
                                    addVerticalBead(.pHeight)
                                    ' Each continuing unglazed right panel also adds two beads.
                                    addVerticalBead(.pHeight)
                                End If
                            End If

                            If nextPanelIsSameHeight(RightPanel(i)) = False And .lastPanelRight = False Then
                                ' The precedence is the same as on the left: (new height and not a
                                ' notch) or bar started.
                                If prevPanelIsSameHeight(RightPanel(i)) = False And isNotchPanel(.pType) = False Or barHasStartedR = True Then
                                    If RightPanel(i + 1) IsNot Nothing Then
                                        If Math.Abs(dblVOutage(RightPanel(i + 1).plumbR1)) < 0.25 Then _W_Jamb.Add(itm(buttJambHeightDeduct(.pHeight2), "", "", ""))
                                    End If
                                Else
                                    _W_Jamb.Add(itm(buttJambHeightDeduct(.pHeight2, "R"), "", "", ""))
                                End If
                                addVerticalBead(.pHeight2)
                            End If
                            ' The right wall end uses the "R" deduction unless a new non-notch
                            ' height or a started bar selects the plain deduction.
                            If .lastPanelRight = True Then
                                Dim ht As Single = buttJambHeightDeduct(.pHeight2, "R")
                                If (prevPanelIsSameHeight(RightPanel(i)) = False And isNotchPanel(.pType) = False) Or barHasStartedR = True Then
                                    ht = buttJambHeightDeduct(.pHeight2)
                                End If
                                ' Custom rip gives a hinge post, 45 or 22 gives a ripped channel
                                ' with the right-wall miter note, and anything else gives a wall
                                ' jamb.
                                If AtlAngleWallR = AtlAngleWallOpts.custRip Then
                                    _H_Post.Add(itm(ht, "", "", ""))
                                ElseIf AtlAngleWallR = AtlAngleWallOpts.rip45 Or AtlAngleWallR = AtlAngleWallOpts.rip22 Then
                                    Dim text As String = "- " & Frac(ht)
                                    hasRip = True
                                    Dim comments As String = " **Rip " & HPost_Miter(AtlAngleWallR) & " R Angle Wall"
                                    addBOMitem(Hardware, E_CHP() & colorSuffixAtl(False), toFT2(ht), 0, comments, text, True, "", "")
                                Else
                                    _W_Jamb.Add(itm(ht, "", "", ""))
                                End If
                                addVerticalBead(.pHeight2)
                            End If
                        End If
                    End If
                End With
            End If
        Next

    End Sub


End Module
