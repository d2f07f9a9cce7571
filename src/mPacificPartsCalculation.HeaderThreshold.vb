' Builds the cut lists for header and threshold pieces of a panel run around a door. Left-side
' panels are walked from the highest index down to 0, the door gets one combined entry, and
' right-side panels are walked from 0 upward. Each angled panel on either side appends one cutInfo
' entry to the shared arrays. Each entry's length adds panel widths across inline neighbours plus
' per-joint miter allowances, and its end angles come from the miter functions at the bottom. The
' fabrication mode in HeaderFab can add 2 to lengths that end square or at the run's end, or hand
' finished entries to HeaderPlus6.
Partial Module mPacificPartsCalculation

    ''' <summary>
    ''' Set to 1 on every header calculation; nothing else in this module reads it.
    ''' </summary>
    Private wallMount As Integer
    ''' <summary>
    ''' Threshold cut list. calculateThreshold reads its Length before the first append, so it must
    ''' already hold an array, possibly empty, before that call.
    ''' </summary>
    Private thold() As cutInfo

    ''' <summary>
    ''' Runs only for header-style tops. It appends, in order, left angled-panel entries, one door
    ''' entry, then right angled-panel entries to header. Each append reads header.Length first, so
    ''' header must not be Nothing.
    ''' </summary>
    Private Sub calculateHeader()
        If atTop = m3dPanel.PanelStyles.Header Then
            wallMount = 1
            ' The index -j runs from UBound down to 0. For example, with UBound 2 the panels are
            ' visited as 2, 1, 0, so left entries are listed starting with index 2 and ending with
            ' index 0.
            For j As Integer = -UBound(LeftPanel) To 0
                ' Straight panels (angle 0) and empty slots get no entry of their own. Their width
                ' is picked up by a neighbouring angled panel's entry or by the door entry.
                If LeftPanel(-j) IsNot Nothing AndAlso LeftPanel(-j).pAngle <> 0 Then
                    ' Grows the array by one and fills the new last slot in place. Length before
                    ' the ReDim is the index of the new element.
                    Dim redimCount As Integer = header.Length
                    ReDim Preserve header(redimCount)
                    addBrackets(LeftPanel(-j))

                    ' An end panel keeps its own miter on the right and gets a square left end.
                    ' That square end is why the Plus2Mitered mode adds 2 here.
                    If LeftPanel(-j).lastPanelLeft Then
                        header(redimCount).cutLen += panelTopWidth(LeftPanel(-j))
                        header(redimCount).cutLen += headerMiterAdder(LeftPanel(-j))
                        header(redimCount).cutMiterR = MiterCut(LeftPanel(-j))
                        If HeaderFab = hdrFab.Plus2Mitered Then
                            header(redimCount).cutLen += 2
                        End If
                        header(redimCount).cutMiterL = 0

                    Else
                        ' Starts the length from this panel's top width and joint allowance. The
                        ' right end takes this panel's own miter, and the left end depends on the
                        ' panels at the next indices.
                        header(redimCount).cutLen = panelTopWidth(LeftPanel(-j))
                        header(redimCount).cutLen += headerMiterAdder(LeftPanel(-j))
                        header(redimCount).cutMiterR = MiterCut(LeftPanel(-j))

                        ' One inline panel is absorbed into this piece. If the panel after it
                        ' turns a corner, that corner sets the left miter; otherwise the left end
                        ' is square.
                        If nextPanelIsInline(LeftPanel(-j)) Then
                            header(redimCount).cutLen += panelTopWidth(LeftPanel(-j + 1))

                            If nextPanelIsReturn(LeftPanel(-j + 1)) Then
                                header(redimCount).cutLen += headerMiterAdder(LeftPanel(-j + 2))
                                header(redimCount).cutMiterL = MiterCut(LeftPanel(-j + 2))
                            Else
                                ' Square ends get 2 extra in Plus2Mitered mode, matching the
                                ' end-panel case above.
                                If HeaderFab = hdrFab.Plus2Mitered Then
                                    header(redimCount).cutLen += 2
                                End If
                                header(redimCount).cutMiterL = 0
                            End If
                        End If

                        ' A direct return at the next index sets the left miter, replacing the 0
                        ' default. Example: a next panel at 90 degrees gives MiterCut 45 and,
                        ' without pADJ or dedOutside, adds 0.5.
                        If nextPanelIsReturn(LeftPanel(-j)) Then
                            header(redimCount).cutLen += headerMiterAdder(LeftPanel(-j + 1))
                            header(redimCount).cutMiterL = MiterCut(LeftPanel(-j + 1))
                        End If
                    End If

                    ' Applied after all lengths and miters are set, so HeaderPlus6 sees the
                    ' finished entry.
                    If HeaderFab = hdrFab.Plus6SqCut Then
                        HeaderPlus6(header(redimCount))
                    End If
                End If
            Next

            ' Door entry: spans the door plus any inline neighbours on both sides. A neighbour
            ' that is a return contributes only its allowance and miter, not its width.
            Dim tmp As New cutInfo
            ' Walks outward from index 0 while panels stay inline and stops at the first return,
            ' whose miter becomes the left angle. The walk can run to UBound.
            If nextToDoorIsInline(iLoc.iLeft) Then
                tmp.cutLen += panelTopWidth(LeftPanel(0))

                For j As Integer = 0 To UBound(LeftPanel) - 1
                    If nextPanelIsInline(LeftPanel(j)) Then
                        tmp.cutLen += panelTopWidth(LeftPanel(j + 1))
                    ElseIf nextPanelIsReturn(LeftPanel(j)) Then
                        tmp.cutLen += headerMiterAdder(LeftPanel(j + 1))
                        tmp.cutMiterL += MiterCut(LeftPanel(j + 1))
                        Exit For
                    End If
                Next
            Else
                If nextToDoorIsReturn(iLoc.iLeft) Then
                    tmp.cutLen += headerMiterAdder(LeftPanel(0))
                    tmp.cutMiterL += MiterCut(LeftPanel(0))
                End If
            End If

            ' The door's own top width is always included, whatever its neighbours are.
            tmp.cutLen += panelTopWidth(DoorPanel)

            ' Mirrors the left walk, writing the miter into cutMiterR.
            If nextToDoorIsInline(iLoc.iRight) Then
                tmp.cutLen += panelTopWidth(RightPanel(0))

                For j As Integer = 0 To UBound(RightPanel) - 1
                    If nextPanelIsInline(RightPanel(j)) Then
                        tmp.cutLen += panelTopWidth(RightPanel(j + 1))
                    ElseIf nextPanelIsReturn(RightPanel(j)) Then
                        tmp.cutLen += headerMiterAdder(RightPanel(j + 1))
                        tmp.cutMiterR += MiterCut(RightPanel(j + 1))
                        Exit For
                    End If
                Next
            Else
                If nextToDoorIsReturn(iLoc.iRight) Then
                    tmp.cutLen += headerMiterAdder(RightPanel(0))
                    tmp.cutMiterR += MiterCut(RightPanel(0))
                End If
            End If

            ' Adds 2 in Plus2Mitered mode when the door is at either end, or when either end of
            ' the door piece stayed square (miter 0). Example: door 36, left inline 24 ending in a
            ' 90-degree return gives 36 + 24 + 0.5 = 60.5 with left miter 45; with no right
            ' neighbour the right miter is 0, so the length becomes 62.5.
            If DoorPanel.lastPanelLeft Or DoorPanel.lastPanelRight Then
                If HeaderFab = hdrFab.Plus2Mitered Then
                    tmp.cutLen += 2
                End If
            Else
                If Not DoorPanel.lastPanelLeft And Not DoorPanel.lastPanelRight Then
                    If tmp.cutMiterL = 0 Or tmp.cutMiterR = 0 Then
                        If HeaderFab = hdrFab.Plus2Mitered Then
                            tmp.cutLen += 2
                        End If
                    End If
                End If
            End If


            If HeaderFab = hdrFab.Plus6SqCut Then
                HeaderPlus6(tmp)
            End If

            ' The door entry is placed after every left entry and before every right entry,
            ' keeping the list in left-to-right order across the door.
            Dim redimCount2 As Integer = header.Length
            ReDim Preserve header(redimCount2)
            header(redimCount2) = tmp


            ' Right side runs from index 0 upward, the reverse of the left loop's order. The roles
            ' of the left and right miters are swapped throughout.
            For j As Integer = 0 To UBound(RightPanel)
                If RightPanel(j) IsNot Nothing AndAlso RightPanel(j).pAngle <> 0 Then
                    Dim redimCount As Integer = header.Length
                    ReDim Preserve header(redimCount)
                    addBrackets(RightPanel(j))

                    ' The right end panel takes its own miter on the left end, and its right end
                    ' is square.
                    If RightPanel(j).lastPanelRight Then
                        header(redimCount).cutLen += panelTopWidth(RightPanel(j))
                        header(redimCount).cutLen += headerMiterAdder(RightPanel(j))
                        header(redimCount).cutMiterL = MiterCut(RightPanel(j))
                        If HeaderFab = hdrFab.Plus2Mitered Then
                            header(redimCount).cutLen += 2
                        End If
                        header(redimCount).cutMiterR = 0

                    Else
                        header(redimCount).cutLen += panelTopWidth(RightPanel(j))
                        header(redimCount).cutLen += headerMiterAdder(RightPanel(j))
                        header(redimCount).cutMiterL = MiterCut(RightPanel(j))

                        ' Same absorption rule as the left side. One inline panel is included, and
                        ' a return after it sets the right miter.
                        If nextPanelIsInline(RightPanel(j)) Then
                            header(redimCount).cutLen += panelTopWidth(RightPanel(j + 1))

                            If nextPanelIsReturn(RightPanel(j + 1)) Then
                                header(redimCount).cutLen += headerMiterAdder(RightPanel(j + 2))
                                header(redimCount).cutMiterR = MiterCut(RightPanel(j + 2))
                            Else
                                If HeaderFab = hdrFab.Plus2Mitered Then
                                    header(redimCount).cutLen += 2
                                End If
                                header(redimCount).cutMiterR = 0
                            End If
                        End If

                        If nextPanelIsReturn(RightPanel(j)) Then
                            header(redimCount).cutLen += headerMiterAdder(RightPanel(j + 1))
                            header(redimCount).cutMiterR = MiterCut(RightPanel(j + 1))
                        End If
                    End If


                    If HeaderFab = hdrFab.Plus6SqCut Then
                        HeaderPlus6(header(redimCount))
                    End If
                End If
            Next


        End If
    End Sub

    ''' <summary>
    ''' Same three-part layout as calculateHeader, gated by the threshold flag. The differences are
    ''' these: it uses pWidth instead of panelTopWidth, it skips buttress panels, and it treats a
    ''' panel before a buttress as an end. The door entry counts only full-height neighbours.
    ''' </summary>
    Private Sub calculateThreshold()
        If threshold Then
            'First do the left side

            For j As Integer = -UBound(LeftPanel) To 0
                ' Buttress panels never get a threshold entry, even when angled.
                If LeftPanel(0 - j) IsNot Nothing AndAlso LeftPanel(0 - j).pAngle <> 0 AndAlso Not isButtressPanel(LeftPanel(0 - j).pType) Then

                    Dim redimCount As Integer = thold.Length
                    ReDim Preserve thold(redimCount)
                    addBrackets(LeftPanel(0 - j))

                    ' A following buttress ends the threshold piece here, so this panel is cut
                    ' like an end panel with a square left end.
                    If LeftPanel(0 - j).lastPanelLeft Or nextPanelIsButtress(LeftPanel(0 - j)) Then
                        thold(redimCount).cutLen += LeftPanel(0 - j).pWidth
                        thold(redimCount).cutLen += tholdMiterAdder(LeftPanel(0 - j))
                        thold(redimCount).cutMiterR = tholdMiterCut(LeftPanel(0 - j))
                        If HeaderFab = hdrFab.Plus2Mitered Then
                            thold(redimCount).cutLen += 2
                        End If
                        thold(redimCount).cutMiterL = 0

                    Else
                        ' Unlike the header path, no 2 is added when the inline neighbour is not
                        ' followed by a return. The extra 2 comes only from the last-panel check
                        ' further down.
                        thold(redimCount).cutLen = LeftPanel(0 - j).pWidth
                        thold(redimCount).cutLen += tholdMiterAdder(LeftPanel(0 - j))
                        thold(redimCount).cutMiterR = tholdMiterCut(LeftPanel(0 - j))


                        If nextPanelIsInline(LeftPanel(0 - j)) Then
                            thold(redimCount).cutLen += LeftPanel(0 - j + 1).pWidth

                            If nextPanelIsReturn(LeftPanel(0 - j + 1)) Then
                                thold(redimCount).cutLen += tholdMiterAdder(LeftPanel(0 - j + 2))
                                thold(redimCount).cutMiterL = tholdMiterCut(LeftPanel(0 - j + 2))
                            End If
                        End If

                        If nextPanelIsReturn(LeftPanel(0 - j)) Then
                            thold(redimCount).cutLen += tholdMiterAdder(LeftPanel(0 - j + 1))
                            thold(redimCount).cutMiterL = tholdMiterCut(LeftPanel(0 - j + 1))
                        End If

                        ' Adds 2 in Plus2Mitered mode when the absorbed inline panel is itself the
                        ' left end panel.
                        If nextPanelIsInline(LeftPanel(0 - j)) Then
                            If LeftPanel(0 - j + 1).lastPanelLeft Then
                                If HeaderFab = hdrFab.Plus2Mitered Then
                                    thold(redimCount).cutLen += 2
                                End If
                            End If
                        End If
                    End If

                    If HeaderFab = hdrFab.Plus6SqCut Then
                        HeaderPlus6(thold(redimCount))
                    End If
                End If
            Next

            ' Add exra for door (for bottom board)
            Dim tmp As New cutInfo
            ' Neighbours count only when full height. The walk checks at most indices 0, 1 and 2,
            ' rather than looping to the end as the header does.
            If nextToDoorIsInline(iLoc.iLeft) AndAlso nextToDoorIsFullHeight(iLoc.iLeft) Then
                tmp.cutLen += LeftPanel(0).pWidth

                ' A second inline panel is absorbed only if it is also full height. A return at
                ' index 2 then supplies the left miter.
                If nextPanelIsInline(LeftPanel(0)) AndAlso nextPanelIsFullHeight(LeftPanel(0)) Then
                    tmp.cutLen += LeftPanel(1).pWidth

                    If nextPanelIsReturn(LeftPanel(1)) AndAlso nextPanelIsFullHeight(LeftPanel(1)) Then
                        tmp.cutLen += tholdMiterAdder(LeftPanel(2))
                        tmp.cutMiterL += tholdMiterCut(LeftPanel(2))
                    End If

                ElseIf nextPanelIsReturn(LeftPanel(0)) AndAlso nextPanelIsFullHeight(LeftPanel(0)) Then
                    tmp.cutLen += tholdMiterAdder(LeftPanel(1))
                    tmp.cutMiterL += tholdMiterCut(LeftPanel(1))
                End If

            ElseIf nextToDoorIsReturn(iLoc.iLeft) AndAlso nextToDoorIsFullHeight(iLoc.iLeft) Then
                tmp.cutLen += tholdMiterAdder(LeftPanel(0))
                tmp.cutMiterL += tholdMiterCut(LeftPanel(0))
            End If

            ' The door's width is always part of the threshold door piece.
            tmp.cutLen += DoorPanel.pWidth

            If nextToDoorIsInline(iLoc.iRight) AndAlso nextToDoorIsFullHeight(iLoc.iRight) Then
                tmp.cutLen += RightPanel(0).pWidth

                If nextPanelIsInline(RightPanel(0)) AndAlso nextPanelIsFullHeight(RightPanel(0)) Then
                    tmp.cutLen += RightPanel(1).pWidth

                    If nextPanelIsReturn(RightPanel(1)) AndAlso nextPanelIsFullHeight(RightPanel(1)) Then
                        tmp.cutLen += tholdMiterAdder(RightPanel(2))
                        tmp.cutMiterR += tholdMiterCut(RightPanel(2))
                    End If

                ElseIf nextPanelIsReturn(RightPanel(0)) AndAlso nextPanelIsFullHeight(RightPanel(0)) Then
                    tmp.cutLen += tholdMiterAdder(RightPanel(1))
                    tmp.cutMiterR += tholdMiterCut(RightPanel(1))
                End If

            ElseIf nextToDoorIsReturn(iLoc.iRight) AndAlso nextToDoorIsFullHeight(iLoc.iRight) Then
                tmp.cutLen += tholdMiterAdder(RightPanel(0))
                tmp.cutMiterR += tholdMiterCut(RightPanel(0))
            End If

            ' Same extra-2 rule as the header door piece: at a run end, or with either end square.
            If DoorPanel.lastPanelLeft Or DoorPanel.lastPanelRight Then
                If HeaderFab = hdrFab.Plus2Mitered Then
                    tmp.cutLen += 2
                End If
            Else
                If Not DoorPanel.lastPanelLeft And Not DoorPanel.lastPanelRight Then
                    If tmp.cutMiterL = 0 Or tmp.cutMiterR = 0 Then
                        If HeaderFab = hdrFab.Plus2Mitered Then
                            tmp.cutLen += 2
                        End If
                    End If
                End If
            End If

            If HeaderFab = hdrFab.Plus6SqCut Then
                HeaderPlus6(tmp)
            End If
            'Add exra for door (for bottom board)


            Dim redimCount2 As Integer = thold.Length
            ' Appended between the left and right threshold entries, as in the header list.
            ReDim Preserve thold(redimCount2)
            thold(redimCount2) = tmp


            'Same for the Right
            For j As Integer = 0 To UBound(RightPanel)
                ' Right-side threshold entries, mirroring the left loop with buttress panels
                ' skipped.
                If RightPanel(j) IsNot Nothing AndAlso RightPanel(j).pAngle <> 0 AndAlso Not isButtressPanel(RightPanel(j).pType) Then

                    Dim redimCount As Integer = thold.Length
                    ReDim Preserve thold(redimCount)
                    addBrackets(RightPanel(j))

                    ' A right end panel, or one followed by a buttress, takes its own miter on the
                    ' left and a square right end.
                    If RightPanel(j).lastPanelRight Or nextPanelIsButtress(RightPanel(j)) Then
                        thold(redimCount).cutLen += RightPanel(j).pWidth
                        thold(redimCount).cutLen += tholdMiterAdder(RightPanel(j))
                        thold(redimCount).cutMiterL = tholdMiterCut(RightPanel(j))
                        If HeaderFab = hdrFab.Plus2Mitered Then
                            thold(redimCount).cutLen += 2
                        End If
                        thold(redimCount).cutMiterR = 0

                    Else
                        thold(redimCount).cutLen = RightPanel(j).pWidth
                        thold(redimCount).cutLen += tholdMiterAdder(RightPanel(j))
                        thold(redimCount).cutMiterL = tholdMiterCut(RightPanel(j))

                        If nextPanelIsInline(RightPanel(j)) Then
                            thold(redimCount).cutLen += RightPanel(j + 1).pWidth

                            If nextPanelIsReturn(RightPanel(j + 1)) Then
                                thold(redimCount).cutLen += tholdMiterAdder(RightPanel(j + 2))
                                thold(redimCount).cutMiterR = tholdMiterCut(RightPanel(j + 2))
                            End If
                        End If

                        If nextPanelIsReturn(RightPanel(j)) Then
                            thold(redimCount).cutLen += tholdMiterAdder(RightPanel(j + 1))
                            thold(redimCount).cutMiterR = tholdMiterCut(RightPanel(j + 1))
                        End If

                        ' Adds 2 in Plus2Mitered mode when the absorbed inline panel is the right
                        ' end panel.
                        If nextPanelIsInline(RightPanel(j)) Then
                            If RightPanel(j + 1).lastPanelRight Then
                                If HeaderFab = hdrFab.Plus2Mitered Then
                                    thold(redimCount).cutLen += 2
                                End If
                            End If
                        End If
                    End If

                    If HeaderFab = hdrFab.Plus6SqCut Then
                        HeaderPlus6(thold(redimCount))
                    End If
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Returns an unsigned miter angle: half of 180 minus the panel angle's magnitude. Example: 135
    ''' or -135 gives 22.5, and 90 gives 45. It returns 0 for Nothing (the Single default), for
    ''' buttress panels and for angle 0.
    ''' </summary>
    Private Function tholdMiterCut(ByVal p As m3dPanel.PanelDims) As Single

        If p Is Nothing Then Exit Function
        If isButtressPanel(p.pType) Then Return 0

        ' IIf evaluates both branches and returns Object, which is converted back to Single here.
        Dim add As Single = IIf(p.pAngle <> 0, (180 - Math.Abs(p.pAngle)) / 2, 0)
        Return add
    End Function
    ''' <summary>
    ''' Same half-angle as tholdMiterCut, but it keeps the sign of pAngle and does not exempt
    ''' buttresses. Example: -90 gives -45.
    ''' </summary>
    Private Function MiterCut(ByVal p As m3dPanel.PanelDims) As Single
        If p Is Nothing Then Exit Function

        Dim add As Single = IIf(p.pAngle <> 0, (180 - Math.Abs(p.pAngle)) / 2, 0)
        ' A negative angle gives a negative miter. The door-piece checks compare miters only
        ' against 0, so either sign counts as a mitered end there.
        If p.pAngle < 0 Then
            Return -add
        Else
            Return add
        End If
    End Function
    ''' <summary>
    ''' Length allowance at a threshold joint. It is 0 for buttress panels and Nothing.
    ''' </summary>
    Private Function tholdMiterAdder(ByVal p As m3dPanel.PanelDims) As Single
        If p Is Nothing Then Exit Function
        If isButtressPanel(p.pType) Then Return 0

        ' The left and right branches apply the same steps. Angles from 80 up to 110 add 0.5,
        ' angles from 110 up to 155 add 0.25, and anything else, including negative angles, adds
        ' 0.
        If p.pLocation = iLoc.iLeft Then
            If p.pAngle >= 80 And p.pAngle < 110 Then tholdMiterAdder = 0.5
            If p.pAngle >= 110 And p.pAngle < 155 Then tholdMiterAdder = 0.25
            If dedOutside Then tholdMiterAdder = 0

            If p.pADJ Then
                tholdMiterAdder += 2
            End If
        Else
            If p.pAngle >= 80 And p.pAngle < 110 Then tholdMiterAdder = 0.5
            If p.pAngle >= 110 And p.pAngle < 155 Then tholdMiterAdder = 0.25
            If dedOutside Then tholdMiterAdder = 0

            If p.pADJ Then
                tholdMiterAdder += 2
            End If
        End If
    End Function

    ''' <summary>
    ''' Header joint allowance. The rules match tholdMiterAdder but have no buttress exemption.
    ''' </summary>
    Private Function headerMiterAdder(ByVal p As m3dPanel.PanelDims) As Single
        If p Is Nothing Then Exit Function

        If p.pLocation = iLoc.iLeft Then
            If p.pAngle >= 80 And p.pAngle < 110 Then headerMiterAdder = 0.5
            If p.pAngle >= 110 And p.pAngle < 155 Then headerMiterAdder = 0.25
            ' dedOutside clears the angle allowance before pADJ is applied, so an adjusted panel
            ' still gets 2.
            If dedOutside Then headerMiterAdder = 0

            ' pADJ adds 2 on top of any angle allowance. Example: 90 degrees with pADJ and without
            ' dedOutside gives 2.5.
            If p.pADJ Then
                headerMiterAdder += 2
            End If
        Else
            If p.pAngle >= 80 And p.pAngle < 110 Then headerMiterAdder = 0.5
            If p.pAngle >= 110 And p.pAngle < 155 Then headerMiterAdder = 0.25
            If dedOutside Then headerMiterAdder = 0

            If p.pADJ Then
                headerMiterAdder += 2
            End If
        End If
    End Function
    ''' <summary>
    ''' Delegates to the per-panel calcScrews overload for left and right panels that share an
    ''' index.
    ''' </summary>
    Private Sub calcScrews()
        ' The loop bound comes from LeftPanel only, so RightPanel needs at least as many slots.
        ' Right panels past that bound are not visited.
        For j As Integer = 0 To UBound(LeftPanel)
            calcScrews(LeftPanel(j))
            calcScrews(RightPanel(j))
        Next

    End Sub

End Module
