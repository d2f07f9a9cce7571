' Counts fasteners and builds cut, notch and part-number text for shower panels. calcScrews adds
' screw and setting block counts to module-level totals, based on a panel's dimensions and on the
' bottom, top and wall styles; it uses panelTopWidth and panelWallHeight for the derived top width
' and wall height. HandlePart joins a handle code to a suffix that colorSuffix derives from the
' selected hardware colour. instructionString_H formats a cut length and its two miters, and
' miterInstruction turns each miter code into words. The notch helpers return text only for a
' threshold or a header when the hinge model is not EasyLock.
Partial Module mPacificPartsCalculation
#Region "New Variables"

    ''' <summary>
    ''' Running total of screws that calcScrews adds to; nothing in this module resets it, so counts
    ''' from several panels accumulate.
    ''' </summary>
    Private screws As Integer
    ''' <summary>
    ''' Running total of setting blocks, accumulated by calcScrews in the same way as screws.
    ''' </summary>
    Private settingBlock As Integer

#End Region
#Region "Structures"
    Public Enum PCType
        Clamp
        Handle
        Hinge
        Extrusion
    End Enum

    ''' <summary>
    ''' One cut piece: the miter fields hold codes that miterInstruction reads, either a signed
    ''' angle or an angle ending in H or V.
    ''' </summary>
    Structure cutInfo
        Public cutLen As Single
        Public cutMiterL As String
        Public cutMiterR As String
        Public nchTop As String
        Public nchBtm As String
        Public thick As Single
    End Structure

#End Region
#Region "Screws Only"

    ''' <summary>
    ''' A Nothing panel adds nothing. Screws come only from sides styled Hi or Low, while setting
    ''' blocks are counted for every panel. For example, pWidth 30 with both seats 0 adds 2 + 1 = 3
    ''' setting blocks.
    ''' </summary>
    Private Sub calcScrews(p As m3dPanel.PanelDims)

        If p Is Nothing Then Exit Sub

        Dim pTW = panelTopWidth(p)
        Dim pWH = panelWallHeight(p)

        ' Two screws for each bottom segment (width, seats, rises) that has a positive size.
        If atBtm = m3dPanel.PanelStyles.Hi Or atBtm = m3dPanel.PanelStyles.Low Then
            If p.pWidth > 0 Then
                screws += 2
            End If

            If p.pSeat1 > 0 Then
                screws += 2
            End If

            If p.pRise1 > 0 Then
                screws += 2
            End If

            If p.pSeat2 > 0 Then
                screws += 2
            End If

            If p.pRise2 > 0 Then
                screws += 2
            End If
        End If

        'setting blocks
        If p.pWidth > 0 Then
            settingBlock += 2
        End If

        If p.pSeat1 > 0 Then
            settingBlock += 2
        End If

        If p.pSeat2 > 0 Then
            settingBlock += 2
        End If

        If p.pWidth > 24 Then
            settingBlock += 1
        End If

        If p.pSeat1 > 24 Then
            settingBlock += 1
        End If

        If p.pSeat2 > 24 Then
            settingBlock += 1
        End If

        ' A top width of 36 gives 2 + 1 = 3 screws; a width from 1 to 30 gives 2.
        If atTop = m3dPanel.PanelStyles.Hi Or atTop = m3dPanel.PanelStyles.Low Then
            If pTW > 0 Then
                screws += 2
            End If

            If pTW > 30 Then
                screws += 1
            End If
        End If

        ' Wall screws are counted only on the outermost panel on its side, so inner panels with a
        ' wall style add none. A wall height of 50 gives 3 screws.
        If atWall = m3dPanel.PanelStyles.Hi Or atWall = m3dPanel.PanelStyles.Low Then

            If p.pLocation = m3dPanel.iLoc.iLeft Then
                If p.lastPanelLeft Then
                    If pWH > 0 Then
                        screws += 2
                    End If

                    If pWH > 45 Then
                        screws += 1
                    End If
                End If
            End If

            If p.pLocation = m3dPanel.iLoc.iRight Then
                If p.lastPanelRight Then
                    If pWH > 0 Then
                        screws += 2
                    End If

                    If pWH > 45 Then
                        screws += 1
                    End If
                End If
            End If
        End If

    End Sub

#End Region
#Region "Extrusion Functions"
    ''' <summary>
    ''' Returns empty text unless a threshold is set and the hinge model is not EasyLock.
    ''' </summary>
    Private Function atBtmInstruction() As String
        Dim tmpS As String = ""

        '.. 5/8 notch if threshold
        If threshold And HngModel <> mShowerUnit.HingeModels.EasyLock Then
            tmpS = "- notch btm 5/8 for Threshold"
        End If

        atBtmInstruction = tmpS

    End Function

    ''' <summary>
    ''' Returns empty text unless the top style is Header and the hinge model is not EasyLock.
    ''' </summary>
    Private Function atTopInstruction() As String
        Dim tmpS As String = ""

        '.. 5/8 notch if header
        If atTop = m3dPanel.PanelStyles.Header And HngModel <> mShowerUnit.HingeModels.EasyLock Then
            tmpS = "- notch top 5/8 for Header"
        End If

        atTopInstruction = tmpS
    End Function

#End Region
    ''' <summary>
    ''' For example, Cpull_8 with BN hardware gives "HA-8BTB-BN". Custom options return empty text
    ''' with no suffix. Because no flag is passed, silver-family colours end in S rather than CH.
    ''' </summary>
    Public Function HandlePart(opt As DrHandle) As String

        Dim hd As String = ""

        If opt = DrHandle.Cpull_8 Then hd = "HA-8BTB"
        If opt = DrHandle.Ladder_8 Then hd = "HA-8LPBTB"
        If opt = DrHandle.Traditional_8 Then hd = "HA-8TPBTB"
        If opt = DrHandle.Square_8 Then hd = "HA-8SPBTB"
        If opt = DrHandle.Mitered_8 Then hd = "HA-8MRPBTB"
        If opt = DrHandle.Arched_8 Then hd = "HA-8APBTB"
        If opt = DrHandle.Cpull_6 Then hd = "HA-6BTB"
        If opt = DrHandle.Ladder_6 Then hd = "HA-6LPBTB"
        If opt = DrHandle.Traditional_6 Then hd = "HA-6TPBTB"
        If opt = DrHandle.Square_6 Then hd = "HA-6SPBTB"
        If opt = DrHandle.Mitered_6 Then hd = "HA-6MRPBTB"
        If opt = DrHandle.Arched_6 Then hd = "HA-6APBTB"
        If opt = DrHandle.Combo_8_20 Then hd = "HA-820CSW"
        If opt = DrHandle.Tbar_24 Then hd = "HA-24BTBSW"
        If opt = DrHandle.Cpull_24 Then hd = "HA-24BTBSW"
        If opt = DrHandle.custKnob Then Return ""
        If opt = DrHandle.custPull Then Return ""
        If opt = DrHandle.custTbar Then Return ""
        If opt = DrHandle.custCombo Then Return ""

        ' A handle not matched above leaves hd empty, so the result is only a dash and the suffix.
        hd = hd & "-" & colorSuffix()

        Return hd

    End Function
    ''' <summary>
    ''' A non-empty chFlag turns the S result into CH for SLV, PCMB, PCWH and PCOWC. PCBB and PCSB
    ''' both map to BN, and an unmatched colour gives empty text.
    ''' </summary>
    Private Function colorSuffix(Optional chFlag As String = "") As String

        Dim opHD = translateHdColor(optHDColor)

        'SLV = .. CH
        If opHD = m3dPanel.pHdColor.SLV And chFlag <> "" Then Return "CH"
        If opHD = m3dPanel.pHdColor.SLV And chFlag = "" Then Return "S"
        If opHD = m3dPanel.pHdColor.BN Then Return "BN"
        If opHD = m3dPanel.pHdColor.ORB Then Return "ORB"
        If opHD = m3dPanel.pHdColor.MB Then Return "MB"
        If opHD = m3dPanel.pHdColor.PN Then Return "PN"
        If opHD = m3dPanel.pHdColor.BB Then Return "BB"
        If opHD = m3dPanel.pHdColor.SB Then Return "SB"
        If opHD = m3dPanel.pHdColor.PCBB Then Return "BN"
        If opHD = m3dPanel.pHdColor.PCSB Then Return "BN"
        If opHD = m3dPanel.pHdColor.PCMB And chFlag <> "" Then Return "CH"
        If opHD = m3dPanel.pHdColor.PCMB And chFlag = "" Then Return "S"
        If opHD = m3dPanel.pHdColor.PCWH And chFlag <> "" Then Return "CH"
        If opHD = m3dPanel.pHdColor.PCWH And chFlag = "" Then Return "S"
        If opHD = m3dPanel.pHdColor.PCOWC And chFlag <> "" Then Return "CH"
        If opHD = m3dPanel.pHdColor.PCOWC And chFlag = "" Then Return "S"

        Return ""

    End Function

    ''' <summary>
    ''' Same mapping as colorSuffix, except that ORB and MB give DA.
    ''' </summary>
    Private Function E_colorSuffix(Optional chFlag As String = "") As String

        Dim opHD = translateHdColor(optHDColor)

        'SLV = .. CH
        If opHD = m3dPanel.pHdColor.SLV And chFlag <> "" Then Return "CH"
        If opHD = m3dPanel.pHdColor.SLV And chFlag = "" Then Return "S"
        If opHD = m3dPanel.pHdColor.BN Then Return "BN"
        If opHD = m3dPanel.pHdColor.ORB Then Return "DA"
        If opHD = m3dPanel.pHdColor.MB Then Return "DA"
        If opHD = m3dPanel.pHdColor.PN Then Return "PN"
        If opHD = m3dPanel.pHdColor.BB Then Return "BB"
        If opHD = m3dPanel.pHdColor.SB Then Return "SB"
        If opHD = m3dPanel.pHdColor.PCBB Then Return "BN"
        If opHD = m3dPanel.pHdColor.PCSB Then Return "BN"
        If opHD = m3dPanel.pHdColor.PCMB And chFlag <> "" Then Return "CH"
        If opHD = m3dPanel.pHdColor.PCMB And chFlag = "" Then Return "S"
        If opHD = m3dPanel.pHdColor.PCWH And chFlag <> "" Then Return "CH"
        If opHD = m3dPanel.pHdColor.PCWH And chFlag = "" Then Return "S"
        If opHD = m3dPanel.pHdColor.PCOWC And chFlag <> "" Then Return "CH"
        If opHD = m3dPanel.pHdColor.PCOWC And chFlag = "" Then Return "S"

        Return ""

    End Function

#Region "Instructions"
    ''' <summary>
    ''' itm is a structure passed by value, so rewriting its miter fields here does not change the
    ''' caller's copy. A zero cutLen drops the length, and the text then starts with the miter
    ''' bracket.
    ''' </summary>
    Private Function instructionString_H(itm As mPacificPartsCalculation.cutInfo) As String

        Dim tmpS As String = ""

        If itm.cutLen <> 0 Then
            tmpS += "- " & Frac(itm.cutLen)
        End If

        itm.cutMiterL = miterInstruction(itm.cutMiterL)
        itm.cutMiterR = miterInstruction(itm.cutMiterR)

        If itm.cutMiterL <> "" Or itm.cutMiterR <> "" Then

            tmpS += " ( "

            If itm.cutMiterL <> "" Then
                tmpS += itm.cutMiterL & " left"
            End If

            ' The separator appears only when both sides have a miter, giving for example "- len (
            ' a left - b right )".
            If itm.cutMiterL <> "" And itm.cutMiterR <> "" Then
                tmpS += " - "
            End If

            If itm.cutMiterR <> "" Then
                tmpS += itm.cutMiterR & " right"
            End If

            tmpS += " )"

        End If


        Return tmpS

    End Function

    ''' <summary>
    ''' No miter, a "0" miter and plus or minus 90H all give empty text, so those cuts show no angle
    ''' note.
    ''' </summary>
    Private Function miterInstruction(val As String) As String

        If (val = "" Or val = "0") OrElse val = "90H" OrElse val = "-90H" OrElse val Is Nothing Then
            Return ""
        End If

        Dim tmpS = " deg"
        Dim tmpVal As Single = 0
        Dim tmpH As String = ""
        Dim tmpRev = ""


        ' Removes a trailing H or V and keeps it so that it follows the angle. For example,
        ' "22.5V" becomes Frac(22.5) & "V deg".
        If Right(val, 1) = "H" Or Right(val, 1) = "V" Then
            tmpVal = Left(val, Len(val) - 1)
            tmpH = Right(val, 1)
        Else
            tmpVal = val
        End If

        ' A negative angle such as "-45" gives "Reverse " plus the text for 45, because the sign
        ' goes into the word and the angle is printed as an absolute value.
        tmpRev = IIf(tmpVal < 0, "Reverse ", "")

        miterInstruction = tmpRev & Frac(Math.Abs(tmpVal)) & tmpH & tmpS


    End Function

#End Region
#Region "New Standards"

    ''' <summary>
    ''' Adds the width, both seats and the outages between and beside them. For example, pWidth 20
    ''' and pSeat1 10 with pSeat2 and all outages 0 gives 30.
    ''' </summary>
    Function panelTopWidth(p As m3dPanel.PanelDims) As Single

        Dim tmpW As Single = 0

        If p Is Nothing Then Return 0


        tmpW = p.pWidth + dblVOutage(p.plumbR1) + p.pSeat1 + dblVOutage(p.plumbR2) + p.pSeat2
        tmpW += dblVOutage(p.plumbLW)
        tmpW += dblVOutage(p.plumbRW)

        ' For a K-Cut side, a zero second outage cancels the wall outage added above; otherwise
        ' the second outage is added as well.
        If p.plumbLS = "K-Cut" Then
            If dblVOutage2(p.plumbLW) = 0 Then
                tmpW -= dblVOutage(p.plumbLW)
            Else
                tmpW += dblVOutage2(p.plumbLW)
            End If
        End If

        If p.plumbRS = "K-Cut" Then
            If dblVOutage2(p.plumbRW) = 0 Then
                tmpW -= dblVOutage(p.plumbRW)
            Else
                tmpW += dblVOutage2(p.plumbRW)
            End If
        End If


        Return tmpW

    End Function

    Function panelWallHeight(p As m3dPanel.PanelDims, Optional isDoor As Boolean = False) As Single
        Dim tmpH As Single = 0

        If p Is Nothing Then Return 0

        ' Without a first width, the levelL1 and pRise1 terms are left out, so only the second
        ' rise and its levels are subtracted from pHeight.
        If p.pWidth = 0 Then
            tmpH = p.pHeight + dblHOutage(p.levelL2) - p.pRise2 + dblHOutage(p.levelL3) - dblHOutage(p.levelS1)
        Else
            tmpH = p.pHeight + dblHOutage(p.levelL1) - p.pRise1 + dblHOutage(p.levelL2) - p.pRise2 + dblHOutage(p.levelL3) - dblHOutage(p.levelS1)
        End If

        Return tmpH

    End Function

#End Region

End Module
