' Computes the threshold (shoe/sill) cut list for a full curb, along with jamb height deductions
' and the text of casing rip instructions. calculateThreshold first walks the left column in
' toward the door. It then builds one merged cut spanning the door and its inline full-height
' neighbours, and finally walks the right column outward, appending each cutInfo to tholds in that
' order. Lengths are panel widths plus miter adders and header fabrication allowances; miter
' angles come from tholdMiterCut or, for angled wall returns, from MiterCut. Each width counted
' also adds to vinyl_H and adds 2 to settingBlock_14; neither total is reset in this file.
Imports System.Windows.Forms
Imports System.Math
Imports SpeedGauge
Imports QE_Creator.mAtlantic
Imports QE_Creator.m3dPanel
Imports QE_Creator.mGlobal

Partial Module mAtlanticPartsCalc

    'threshold variables: 
    Dim tholds As List(Of cutInfo)
    ''' <summary>
    ''' Running count of setting blocks, 2 for every panel width counted into a threshold cut.
    ''' Neither this nor tholds is reset or created here, so tholds must already hold a list before
    ''' calculateThreshold runs, because the code only calls Add on it.
    ''' </summary>
    Dim settingBlock_14 As Integer

    ''' <summary>
    ''' Does nothing unless the curb option is Full. A panel that is Nothing, has a pAngle of 0, or
    ''' is a buttress never starts a cut of its own. A merged inline neighbour always sits one index
    ''' above the panel whose cut absorbs it.
    ''' </summary>
    Private Sub calculateThreshold()

        If AtlCurbOpt = AtlCurbOpts.Full Then

            'CUT LEFT COLUMN:
            For i As Integer = -UBound(LeftPanel) To 0
                If LeftPanel(-i) IsNot Nothing AndAlso LeftPanel(-i).pAngle <> 0 AndAlso Not isButtressPanel(LeftPanel(-i).pType) Then
                    Dim cutLeft As New cutInfo

                    addBrackets(LeftPanel(-i))

                    ' Angled wall returns use the generic MiterAdder and MiterCut rather than the
                    ' threshold versions. Unlike the other branches, they add nothing to vinyl_H
                    ' or settingBlock_14. The miter sits on the right end and the left end is
                    ' square.
                    If LeftPanel(-i).pName = "Angled Wall - Return" Then
                        cutLeft.cutLen += LeftPanel(-i).pWidth 'Panel size
                        cutLeft.cutLen += MiterAdder(LeftPanel(-i)) 'Miter Adder
                        cutLeft.cutMiterR = MiterCut(LeftPanel(-i)) 'Miter Cut
                        If HeaderFab = hdrFab.Plus2Mitered Then cutLeft.cutLen += 2 'Header Fabrication Adder

                        cutLeft.cutMiterL = 0
                        GoTo addLeft
                    End If

                    ' At the end of the column, or when a buttress follows, the cut covers this
                    ' panel alone, with its own miter on the right and a square left end.
                    If LeftPanel(-i).lastPanelLeft Or nextPanelIsButtress(LeftPanel(-i)) Then
                        cutLeft.cutLen += LeftPanel(-i).pWidth 'Panel size
                        vinyl_H += LeftPanel(-i).pWidth
                        settingBlock_14 += 2
                        cutLeft.cutLen += tholdMiterAdder(LeftPanel(-i)) 'Miter Adder
                        cutLeft.cutMiterR = tholdMiterCut(LeftPanel(-i)) 'Miter Cut
                        If HeaderFab = hdrFab.Plus2Mitered Then cutLeft.cutLen += 2 'Header Fabrication Adder

                        cutLeft.cutMiterL = 0
                        GoTo addLeft
                    End If

                    ' General case: start from this panel's width with its miter on the right,
                    ' extend over the panel at index + 1 if it is inline, and take the left-end
                    ' miter from whichever return follows.
                    cutLeft.cutLen = LeftPanel(-i).pWidth 'Panel size
                    vinyl_H += LeftPanel(-i).pWidth
                    settingBlock_14 += 2

                    cutLeft.cutLen += tholdMiterAdder(LeftPanel(-i)) 'Miter Adder
                    cutLeft.cutMiterR = tholdMiterCut(LeftPanel(-i)) 'Miter Cut

                    ' When the inline panel at index + 1 is followed by a return, the return at
                    ' index + 2 supplies the left-end adder and miter.
                    If nextPanelIsInline(LeftPanel(-i)) Then
                        cutLeft.cutLen += LeftPanel(-i + 1).pWidth 'Next Inline Panel

                        vinyl_H += LeftPanel(-i + 1).pWidth

                        settingBlock_14 += 2

                        If nextPanelIsReturn(LeftPanel(-i + 1)) Then 'Return on next inline
                            cutLeft.cutLen += tholdMiterAdder(LeftPanel(-i + 2)) 'Return Miter Adder
                            cutLeft.cutMiterL = tholdMiterCut(LeftPanel(-i + 2)) 'Return Miter Cut
                        End If
                    End If

                    ' A return directly after this panel sets the left miter by assignment, so it
                    ' replaces any value the inline check above set, while its adder is still
                    ' added to the length.
                    If nextPanelIsReturn(LeftPanel(-i)) Then 'Return on next column
                        cutLeft.cutLen += tholdMiterAdder(LeftPanel(-i + 1)) 'Return Miter Adder
                        cutLeft.cutMiterL = tholdMiterCut(LeftPanel(-i + 1)) 'Return Miter Cut
                    End If
                    ' The merged cut then reaches the end of the column, so it takes the same +2
                    ' header allowance as the end-panel branch.
                    If nextPanelIsInline(LeftPanel(-i)) And LeftPanel(-i + 1).lastPanelLeft Then
                        'EndPanelL - extra fabrication:
                        If HeaderFab = hdrFab.Plus2Mitered Then cutLeft.cutLen += 2 'Header Fabrication Adder
                    End If
addLeft:
                    ' Every cut, including those that jump here early, gets the Plus6SqCut
                    ' treatment from HeaderPlus6 when that option is chosen.
                    If HeaderFab = hdrFab.Plus6SqCut Then HeaderPlus6(cutLeft) 'Header & Jamb length fab
                    tholds.Add(cutLeft)
                End If
            Next i

            ' A single cut spans the door: left neighbours, then the door width, then right
            ' neighbours. Its left miter comes from the left side and its right miter from the
            ' right. At most two inline full-height panels per side (indices 0 and 1) are merged,
            ' and a return or angled wall return one step further supplies the end miter.
            Dim cutle As New cutInfo
            'This is the cutleft shoe/sill:
            If nextToDoorIsInline(iLoc.iLeft) AndAlso nextToDoorIsFullHeight(iLoc.iLeft) Then
                ' Example: LeftPanel(0) is 24 wide and is followed by a 90 degree return, and
                ' neither dedOutside nor pADJ is set. The length then grows by 24 + 0.5, and the
                ' left miter becomes 45 before the door width is added.
                cutle.cutLen += LeftPanel(0).pWidth 'For the left column

                vinyl_H += LeftPanel(0).pWidth

                settingBlock_14 += 2

                If nextPanelIsInline(LeftPanel(0)) AndAlso nextPanelIsFullHeight(LeftPanel(0)) Then
                    cutle.cutLen += LeftPanel(1).pWidth

                    vinyl_H += LeftPanel(1).pWidth

                    settingBlock_14 += 2

                    If nextPanelIsAngWallRtn(LeftPanel(1)) Then
                        'DO NOT CUT ANGWALLRTN

                        If LeftPanel(2).deductForAngledWall Then cutle.cutLen -= 1

                        ' The angled wall return keeps its own cut, so its width is never added
                        ' here. Only the optional 1 deduction and the MiterAdder allowance change
                        ' the length.
                        cutle.cutLen += MiterAdder(LeftPanel(2)) 'miter adder

                        cutle.cutMiterL += MiterCut(LeftPanel(2)) 'miter cut on shoe/sill l/r 

                    ElseIf nextPanelIsReturn(LeftPanel(1)) AndAlso nextPanelIsFullHeight(LeftPanel(1)) Then
                        cutle.cutLen += tholdMiterAdder(LeftPanel(2)) 'miter

                        cutle.cutMiterL += tholdMiterCut(LeftPanel(2)) 'miter
                    End If
                Else

                    If nextPanelIsAngWallRtn(LeftPanel(0)) Then
                        'DO NOT CUT ANGWALLRTN
                        If LeftPanel(1).deductForAngledWall Then cutle.cutLen -= 1

                        cutle.cutLen += MiterAdder(LeftPanel(1)) 'miter adder

                        cutle.cutMiterL += MiterCut(LeftPanel(1)) 'miter cut on shoe/sill l/r 

                    ElseIf nextPanelIsReturn(LeftPanel(0)) AndAlso nextPanelIsFullHeight(LeftPanel(0)) Then
                        cutle.cutLen += tholdMiterAdder(LeftPanel(1)) 'miter

                        cutle.cutMiterL += tholdMiterCut(LeftPanel(1)) 'miter
                    End If
                End If

            ElseIf nextToDoorIsAngWallRtn(iLoc.iLeft) Then
                'DO NOT CUT ANGWALLRTN
                If LeftPanel(0).deductForAngledWall Then cutle.cutLen -= 1

                cutle.cutLen += MiterAdder(LeftPanel(0)) 'miter adder

                cutle.cutMiterL += MiterCut(LeftPanel(0)) 'miter cut on shoe/sill l/r 

            ElseIf nextToDoorIsReturn(iLoc.iLeft) AndAlso nextToDoorIsFullHeight(iLoc.iLeft) Then
                cutle.cutLen += tholdMiterAdder(LeftPanel(0)) 'miter

                cutle.cutMiterL += tholdMiterCut(LeftPanel(0)) 'miter
            End If

            ' The door width is added unconditionally, so even with no neighbours merged the cut
            ' is at least the door width plus its allowances.
            cutle.cutLen += DoorPanel.pWidth

            'This is the cutright shoe/sill:
            If nextToDoorIsInline(iLoc.iRight) AndAlso nextToDoorIsFullHeight(iLoc.iRight) Then
                cutle.cutLen += RightPanel(0).pWidth 'For the right column

                vinyl_H += RightPanel(0).pWidth

                settingBlock_14 += 2

                If nextPanelIsInline(RightPanel(0)) AndAlso nextPanelIsFullHeight(RightPanel(0)) Then
                    cutle.cutLen += RightPanel(1).pWidth

                    vinyl_H += RightPanel(1).pWidth

                    settingBlock_14 += 2

                    If nextPanelIsAngWallRtn(RightPanel(1)) Then
                        'DO NOT CUT ANGWALLRTN

                        If RightPanel(2).deductForAngledWall Then cutle.cutLen -= 1

                        cutle.cutLen += MiterAdder(RightPanel(2)) 'miter adder

                        cutle.cutMiterR += MiterCut(RightPanel(2)) 'miter cut on shoe/sill l/r 

                    ElseIf nextPanelIsReturn(RightPanel(1)) AndAlso nextPanelIsFullHeight(RightPanel(1)) Then
                        cutle.cutLen += tholdMiterAdder(RightPanel(2)) 'miter

                        cutle.cutMiterR += tholdMiterCut(RightPanel(2)) 'miter
                    End If
                Else

                    If nextPanelIsAngWallRtn(RightPanel(0)) Then
                        'DO NOT CUT ANGWALLRTN

                        If RightPanel(1).deductForAngledWall Then cutle.cutLen -= 1

                        cutle.cutLen += MiterAdder(RightPanel(1)) 'miter adder

                        cutle.cutMiterR += MiterCut(RightPanel(1)) 'miter cut on shoe/sill l/r 

                    ElseIf nextPanelIsReturn(RightPanel(0)) AndAlso nextPanelIsFullHeight(RightPanel(0)) Then
                        cutle.cutLen += tholdMiterAdder(RightPanel(1)) 'miter

                        cutle.cutMiterR += tholdMiterCut(RightPanel(1)) 'miter
                    End If
                End If

            ElseIf nextToDoorIsAngWallRtn(iLoc.iRight) Then
                'DO NOT CUT ANGWALLRTN
                If RightPanel(0).deductForAngledWall Then cutle.cutLen -= 1

                cutle.cutLen += MiterAdder(RightPanel(0)) 'miter adder

                cutle.cutMiterR += MiterCut(RightPanel(0)) 'miter cut on shoe/sill l/r 

            ElseIf nextToDoorIsReturn(iLoc.iRight) AndAlso nextToDoorIsFullHeight(iLoc.iRight) Then
                cutle.cutLen += tholdMiterAdder(RightPanel(0)) 'miter

                cutle.cutMiterR += tholdMiterCut(RightPanel(0)) 'miter
            End If

            ' The +2 header allowance applies when the door is at either end of the run; otherwise
            ' it applies only when at least one end of the cut has a zero miter. For example,
            ' miters of 45 and 0 add 2, but 45 and 45 add nothing.
            If DoorPanel.lastPanelLeft Or DoorPanel.lastPanelRight Then
                If HeaderFab = hdrFab.Plus2Mitered Then cutle.cutLen += 2 'Header Fabrication Adder

            ElseIf DoorPanel.lastPanelLeft = False And DoorPanel.lastPanelRight = False Then
                If CDbl(cutle.cutMiterL) = 0 Or CDbl(cutle.cutMiterR) = 0 Then
                    If HeaderFab = hdrFab.Plus2Mitered Then cutle.cutLen += 2 'Header Fabrication Adder
                End If
            End If
            If HeaderFab = hdrFab.Plus6SqCut Then HeaderPlus6(cutle) 'Header & Jamb length fab
            tholds.Add(cutle)

            'CUT RIGHT COLUMN:
            For i As Integer = 0 To UBound(RightPanel)
                ' Mirrors the left column but walks indices from 0 upward. The panel's own miter
                ' goes on the left end, and returns go on the right.
                If RightPanel(i) IsNot Nothing AndAlso RightPanel(i).pAngle <> 0 AndAlso Not isButtressPanel(RightPanel(i).pType) Then
                    Dim cutRight As New cutInfo 'sets object
                    addBrackets(RightPanel(i))

                    If RightPanel(i).pName = "Angled Wall - Return" Then
                        cutRight.cutLen += RightPanel(i).pWidth 'Panel size
                        cutRight.cutLen += MiterAdder(RightPanel(i)) 'Miter Adder
                        cutRight.cutMiterL = MiterCut(RightPanel(i)) 'Miter Cut
                        If HeaderFab = hdrFab.Plus2Mitered Then cutRight.cutLen += 2 'Header Fabrication Adder
                        cutRight.cutMiterR = 0
                        GoTo addRight
                    End If

                    If RightPanel(i).lastPanelRight Or nextPanelIsButtress(RightPanel(i)) Then
                        cutRight.cutLen += RightPanel(i).pWidth 'Panel size
                        vinyl_H += RightPanel(i).pWidth
                        settingBlock_14 += 2
                        cutRight.cutLen += tholdMiterAdder(RightPanel(i)) 'Miter Adder
                        cutRight.cutMiterL = tholdMiterCut(RightPanel(i)) 'Miter Cut
                        If HeaderFab = hdrFab.Plus2Mitered Then cutRight.cutLen += 2 'Header Fabrication Adder
                        cutRight.cutMiterR = 0
                        GoTo addRight
                    End If

                    cutRight.cutLen = RightPanel(i).pWidth 'Panel size

                    vinyl_H += RightPanel(i).pWidth

                    settingBlock_14 += 2

                    cutRight.cutLen += tholdMiterAdder(RightPanel(i)) 'Miter Adder
                    cutRight.cutMiterL = tholdMiterCut(RightPanel(i)) 'Miter Cut

                    If nextPanelIsInline(RightPanel(i)) Then
                        cutRight.cutLen += RightPanel(i + 1).pWidth 'Next Inline Panel

                        vinyl_H += RightPanel(i + 1).pWidth

                        settingBlock_14 += 2

                        If nextPanelIsReturn(RightPanel(i + 1)) Then 'Return on next inline
                            cutRight.cutLen += tholdMiterAdder(RightPanel(i + 2)) 'Return Miter Adder
                            cutRight.cutMiterR = tholdMiterCut(RightPanel(i + 2))
                        End If
                    End If

                    If nextPanelIsReturn(RightPanel(i)) Then
                        cutRight.cutLen += tholdMiterAdder(RightPanel(i + 1)) 'Return Miter Adder
                        cutRight.cutMiterR = tholdMiterCut(RightPanel(i + 1))
                    End If
                    If nextPanelIsInline(RightPanel(i)) AndAlso RightPanel(i + 1).lastPanelRight Then
                        If HeaderFab = hdrFab.Plus2Mitered Then cutRight.cutLen += 2 'Header Fabrication Adder
                    End If
addRight:
                    If HeaderFab = hdrFab.Plus6SqCut Then HeaderPlus6(cutRight) 'Header & Jamb length fab

                    tholds.Add(cutRight)
                End If
            Next i

        End If

    End Sub

    ''' <summary>
    ''' Half the supplement of the angle, keeping its sign: 90 gives 45, 135 gives 22.5, and -120
    ''' gives -30. Nothing, a buttress, or an angle of 0 gives 0.
    ''' </summary>
    Private Function tholdMiterCut(ByVal p As m3dPanel.PanelDims) As Single
        If p Is Nothing Then Return 0
        If isButtressPanel(p.pType) Then Return 0

        tholdMiterCut = IIf(p.pAngle <> 0, (180 - Abs(p.pAngle)) / 2, 0)

        If p.pAngle < 0 Then tholdMiterCut *= -1
    End Function

    ''' <summary>
    ''' Both location branches compute the same value. It is 0.5 for angles from 80 up to 110, 0.25
    ''' from 110 up to 155, and 0 otherwise, including every negative angle. dedOutside zeroes that
    ''' value, and pADJ then adds 2, so 90 with both flags set gives 2.
    ''' </summary>
    Private Function tholdMiterAdder(ByVal p As m3dPanel.PanelDims) As Single
        If p Is Nothing Then Return 0
        If isButtressPanel(p.pType) Then Return 0

        If p.pLocation = iLoc.iLeft Then
            If p.pAngle >= 80 And p.pAngle < 110 Then tholdMiterAdder = 0.5
            If p.pAngle >= 110 And p.pAngle < 155 Then tholdMiterAdder = 0.25
            If dedOutside Then tholdMiterAdder = 0
            If p.pADJ Then tholdMiterAdder += 2
        Else
            If p.pAngle >= 80 And p.pAngle < 110 Then tholdMiterAdder = 0.5
            If p.pAngle >= 110 And p.pAngle < 155 Then tholdMiterAdder = 0.25
            If dedOutside Then tholdMiterAdder = 0
            If p.pADJ Then tholdMiterAdder += 2
        End If
    End Function

#Region "JAMB HEIGHT DEDUCT"
    ''' <summary>
    ''' Example: a height of 80 with a header and a full curb gives 78.75. When theVillStandAlone is
    ''' true, both deductions are replaced by a net 0.1875, giving 79.8125.
    ''' </summary>
    Private Function fullJambHeightDeduct(ByVal height As Single) As Single
        fullJambHeightDeduct = height
        If AtlTopOpt = AtlTopOpts.Header Then fullJambHeightDeduct -= 0.625 '5/8"
        If AtlCurbOpt = AtlCurbOpts.Full Then fullJambHeightDeduct -= 0.625
        If theVillStandAlone() Then fullJambHeightDeduct = height - 0.625 + (0.4375)
    End Function
    ''' <summary>
    ''' Deducts 0.625 for a header, plus 0.875 when that side's base is WallCH, so 80 gives 78.5
    ''' with both. LorR must be exactly "L" or "R"; any other string gets only the header deduction.
    ''' </summary>
    Private Function buttJambHeightDeduct(ByVal height As Single, ByVal LorR As String) As Single
        buttJambHeightDeduct = height
        If AtlTopOpt = AtlTopOpts.Header Then buttJambHeightDeduct -= 0.625 '5/8"
        If LorR = "L" And AtlBaseOptL = AtlBaseOpts.WallCH Then buttJambHeightDeduct -= 0.875
        If LorR = "R" And AtlBaseOptR = AtlBaseOpts.WallCH Then buttJambHeightDeduct -= 0.875
    End Function
    ''' <summary>
    ''' The overload without a side applies only the header deduction.
    ''' </summary>
    Private Function buttJambHeightDeduct(ByVal height As Single) As Single
        buttJambHeightDeduct = height
        If AtlTopOpt = AtlTopOpts.Header Then buttJambHeightDeduct -= 0.625 '5/8"
    End Function
#End Region

#Region "CASING CUT - RIPS"
    ''' <summary>
    ''' A positive outage keeps the bottom at 7/8 and sets the top to outage + 0.875. A zero or
    ''' negative outage keeps the top at 7/8 and sets the bottom to the outage's magnitude + 0.875.
    ''' Chr(34) is the inch mark, and the leading ", " lets the text be appended to an existing
    ''' line.
    ''' </summary>
    Private Function FullRipInstruction(ByVal outage As String) As String
        Dim dblOutage As Single = dblVOutage(outage)

        If dblOutage > 0 Then 'subtract
            Return ", 7/8" & Chr(34) & " Bottom to " & Frac(dblOutage + 0.875) & Chr(34) & " Top"
        Else
            Return ", " & Frac(-dblOutage + 0.875) & Chr(34) & " Bottom to 7/8" & Chr(34) & " Top"
        End If
    End Function
    ''' <summary>
    ''' Same rule as FullRipInstruction, but the second measurement is given at the supplied height,
    ''' formatted through Frac, instead of at the top.
    ''' </summary>
    Private Function RiseRipInstruction(ByVal outage As String, ByVal height As String) As String
        Dim dblOutage As Single = dblVOutage(outage)

        If dblOutage > 0 Then 'subtract
            Return ", 7/8" & Chr(34) & " Bottom to " & Frac(dblOutage + 0.875) & Chr(34) & " at " & Frac(height) & Chr(34)
        Else
            Return ", " & Frac(-dblOutage + 0.875) & Chr(34) & " Bottom to 7/8" & Chr(34) & " at " & Frac(height) & Chr(34)
        End If
    End Function
#End Region

End Module
