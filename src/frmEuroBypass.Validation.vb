' Validates the Euro bypass door form and configures its towel bars and handles. liveFeedback
' re-checks all current inputs and builds three separate buffers: attention notes, part and
' availability errors, and input errors. It shows the most severe one in txtHelp, then sets the
' price label, showing zero while errors remain. getMaxHeight and custSupplied supply limits and
' handle rules to that check. setTowelBars converts the left and right hardware fields into
' parameter objects and passes them to AddEuroBypassTbar_3D.
Imports System.Runtime.CompilerServices
Imports QE_Creator.mDataSQL

Partial Public Class frmEuroBypass
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the tallest allowed door height for the current bypass option, stepped by door
    ''' width; for Duo, a 58 wide door passes the 56 test, stops at the 59 test and gets 80, while
    ''' anything over 61 gets 72.
    ''' </summary>
    Private Function getMaxHeight() As Single
        If euroBPOpt = euroBPOpts.Duet Then
            If dbl(txtDW.Text) <= 66 Then
                getMaxHeight = 86
            ElseIf dbl(txtDW.Text) <= 60 Then
                getMaxHeight = 84
            Else
                getMaxHeight = 84
            End If
        ElseIf euroBPOpt = euroBPOpts.Duo Then
            If dbl(txtDW.Text) <= 56 Then
                getMaxHeight = 84
            ElseIf dbl(txtDW.Text) <= 59 Then
                getMaxHeight = 80
            ElseIf dbl(txtDW.Text) <= 61 Then
                getMaxHeight = 76
            ElseIf dbl(txtDW.Text) <= 65 Then
                getMaxHeight = 72
            Else
                getMaxHeight = 72
            End If
        End If
    End Function

    ''' <summary>
    ''' True for every customer-supplied hardware choice and for None, so callers treat those as
    ''' allowed in any color.
    ''' </summary>
    Public Function custSupplied(opt As BP_Tbar) As Boolean
        If opt = BP_Tbar.custPull Then
            Return True
        ElseIf opt = BP_Tbar.custKnob Then
            Return True
        ElseIf opt = BP_Tbar.custTbar Then
            Return True
        ElseIf opt = BP_Tbar.None Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Each rule appends a line to msg (orange attention notes), mesg (part and availability
    ''' errors) or err (input errors). Colors on the input boxes are reset on every pass, so this
    ''' must run after each edit.
    ''' </summary>
    Private Sub liveFeedback()
        Dim msg As String = ""
        Dim mesg As String = ""
        Dim err As String = ""
        If cmbColor.SelectedIndex = -1 Or cmbColor.Text = "" Then err += "! Select Unit Color" & vbCrLf
        If cmbGlass.SelectedIndex = -1 Or cmbGlass.Text = "" Then err += "! Select Glass Color" & vbCrLf
        If cmbDoor.SelectedIndex = -1 Then err += "! Select Door Type" & vbCrLf

        ' LevelOpening receives the door width text; the total opening must match it exactly.
        If Not dbl(txtTotal.Text) = LevelOpening(txtDW.Text) Then
            msg += "! Total Opening is NOT equal to Door plus Inline(s)" & vbCrLf
            msg += "   >> Double_click Total Opening to make it equal to Door + Inline(s)" & vbCrLf
            msg += "   >> Add a Panel OR Edit Panel and Double_click Panel Width" & vbCrLf
        End If

        If Not dbl(txtTotal.Text) = LevelOpening(txtDW.Text) Then err += "! Total Opening is NOT equal to Door plus Inline(s)" & vbCrLf

        If dbl(txtTotal.Text) = 0 Then
            err += "! Enter Dimension for Total Opening" & vbCrLf
            txtTotal.ForeColor = Color.Red
        Else
            txtTotal.ForeColor = Color.Black
        End If

        If Not noDoor = True And dbl(txtDW.Text) = 0 Then
            err += "! Door Width Required" & vbCrLf
            txtDW.ForeColor = Color.Red
        Else
            txtDW.ForeColor = Color.Black
        End If

        If dbl(txtDH.Text) = 0 Then
            err += "! Door Height Required" & vbCrLf
            txtDH.ForeColor = Color.Red
        Else
            txtDH.ForeColor = Color.Black
        End If

        ' The Else branch turns the width black only when the door is absent or the width is
        ' non-zero, so the red set above for a missing required width is not cleared here.
        If dbl(txtDW.Text) > 72 Then
            err += "! Door 72 Max Width" & vbCrLf
            txtDW.ForeColor = Color.Red
        ElseIf noDoor = True Or dbl(txtDW.Text) <> 0 Then
            txtDW.ForeColor = Color.Black
        End If

        ' The height limit depends on both the bypass option and the door width, so it is
        ' recomputed on each pass.
        Dim maxHgt As Single = getMaxHeight()

        If dbl(txtDH.Text) > maxHgt Then
            err += "! " & cmbDoor.Text & " " & maxHgt & " Max Height" & vbCrLf
            txtDH.ForeColor = Color.Red
        ElseIf dbl(txtDH.Text) <> 0 Then
            txtDH.ForeColor = Color.Black
        End If


        'Writes feedback for color selected and handle
        If Not glassOnly() And euroBColorOpt = euroBColorOpts.MB And euroBPOpt = euroBPOpts.Duo Then

            ' For this color with Duo, only the four listed pull styles or a
            ' customer-supplied/None choice pass; the left and right handles are checked
            ' separately and each can add its own line.
            If noDoor = False Then
                If Not euroBTBL = BP_Tbar.Cpull_8 _
                       And Not euroBTBL = BP_Tbar.Cpull_6 _
                       And Not euroBTBL = BP_Tbar.Puck_2 _
                       And Not euroBTBL = BP_Tbar.Ladder_8 _
                       And Not custSupplied(euroBTBL) Then
                    mesg += "! Handle Not available in this color" & vbCrLf

                End If

            End If

            If noDoor = False Then
                If Not euroBTBR = BP_Tbar.Cpull_8 _
                    And Not euroBTBR = BP_Tbar.Cpull_6 _
                    And Not euroBTBR = BP_Tbar.Puck_2 _
                    And Not euroBTBR = BP_Tbar.Ladder_8 _
                    And Not custSupplied(euroBTBR) Then
                    mesg += "! Handle Not available in this color" & vbCrLf
                End If
            End If
        End If

        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~



        If Not glassOnly() And euroBPOpt = euroBPOpts.Duet And (Euro_TB_BTB(euroBTBL) Or Euro_TB_BTB(euroBTBR)) Then
            msg += String.Format("! Back-to-back style pulls can contact the other panel{0}  causing damage to the pull or the panel", vbCrLf) & vbCrLf
        End If

        If BP_Panel(1) IsNot Nothing Then err += TowelBarValidation(BP_Panel(1))
        If BP_Panel(2) IsNot Nothing Then err += TowelBarValidation(BP_Panel(2))

        ' The loop runs through the array's upper bound inclusive, and empty slots or panels
        ' without glass are skipped. The message numbers panels from 1, so slot 0 is reported as
        ' LeftPanel(1).
        For i As Integer = 0 To UBound(LeftPanel)
            If Not LeftPanel(i) Is Nothing Then
                If LeftPanel(i).glassLite IsNot Nothing Then
                    If LeftPanel(i).glassLite.panel IsNot Nothing Then
                        With LeftPanel(i).glassLite.panel
                            err += GlassCapacityFeedback(.topwidth, .panelheight, .glasscolor, .glassthick)
                            If .PanelWidth < 1.5 Then
                                err += "! 1 1/2"" minimum width limit. LeftPanel(" & CStr(i + 1) & ") " & Frac(.panelwidth) & vbCrLf
                            End If
                        End With
                        err += TowelBarValidation(LeftPanel(i))
                    End If
                End If
            End If
        Next

        For j As Integer = 0 To UBound(RightPanel)
            If Not RightPanel(j) Is Nothing Then
                If RightPanel(j).glassLite IsNot Nothing Then
                    If RightPanel(j).glassLite.panel IsNot Nothing Then
                        With RightPanel(j).glassLite.panel
                            err += GlassCapacityFeedback(.topwidth, .panelheight, .glasscolor, .glassthick)
                            If .PanelWidth < 1.5 Then
                                err += "! 1 1/2"" minimum width limit. RightPanel(" & CStr(j + 1) & ") " & Frac(.panelwidth) & vbCrLf
                            End If
                        End With
                        err += TowelBarValidation(RightPanel(j))
                    End If
                End If
            End If
        Next

        ' Weight and width limits depend on the option. Duo allows glass up to 84.5 and width up
        ' to 37, and any other option allows 90.5 and 36. Every option requires a width of at
        ' least 16.
        If BP_Panel(1) IsNot Nothing Then
            If BP_Panel(1).glassLite IsNot Nothing Then
                If BP_Panel(1).glassLite.panel IsNot Nothing Then
                    With BP_Panel(1).glassLite.panel

                        If euroBPOpt = euroBPOpts.Duo Then
                            If .glassWeight > 84.5 Then
                                err += "! 84 lb panel weight limit reached for Duo Glide." & vbCrLf
                            End If
                            If .PanelWidth > 37 Then
                                err += "! 37"" max panel width limit reached for Duo Glide." & vbCrLf
                            End If
                        Else
                            If .glassWeight > 90.5 Then
                                err += "! 90 lb panel weight limit reached for Duet Slider." & vbCrLf
                            End If
                            If .PanelWidth > 36 Then
                                err += "! 36"" max panel width limit reached for Duet Slider." & vbCrLf
                            End If
                        End If

                        If .PanelWidth < 16 Then
                            err += "! 16"" minimum panel width limit." & vbCrLf
                        End If

                        err += GlassCapacityFeedback(.topWidth, .PanelHeight, .GlassColor, .glassthick)
                    End With
                End If
            End If
        End If

        ' PO and builder details are enforced only for in-house users.
        If inhouse Then
            If tPO.Text.Trim = "" Then err += "! PO required" & vbCrLf
            If tBuilder.Text.Trim = "" Then err += "! Builder & Lot Information required" & vbCrLf
        End If

        ' The location code determines which tempering source must stock the chosen glass.
        If (tLoc.Text = "01" Or tLoc.Text = "07") And HasGlassNotAvailableInPO() = True Then
            err += String.Format("! {0} only available from NC Tempering.", cmbGlass.Text) & vbCrLf
        End If

        If (tLoc.Text = "03" Or tLoc.Text = "04" Or tLoc.Text = "06") And HasGlassNotAvailableInNC() = True Then
            err += String.Format("! {0} only available from PO Tempering.", cmbGlass.Text) & vbCrLf
        End If
        If hasMissingPart Then
            mesg += "! BOM has missing part" & vbCrLf
        End If

        If ComingSoon <> "" Then
            mesg += "! Part cannot be used : " & ComingSoon & vbCrLf

        End If

        If SupplyIssue <> "" Then
            mesg += "! Supply Chain Issue : " & SupplyIssue & vbCrLf & "  Check ETA calculator for recommended alternatives" & vbCrLf
        End If

        If PowderCoat(cmbColor.Text) Then msg += "! Powder Coated color option, Extended lead time " & vbCrLf

        msg += SoldAsIs()
        msg += glassOversizedForTruck()

        checkBomNegatives(err, unitBOM)

        txtHelp.Text = ""
        ToolTip1.SetToolTip(txtHelp, "")

        ' The displayed text is replaced in order of severity: err overwrites mesg, which
        ' overwrites msg. Only the attention text also goes into the tooltip, which was cleared
        ' above.
        If Len(msg) > 0 Then
            txtHelp.ForeColor = Color.Orange
            Dim feedbackMsg As String = "ATTENTION : " & vbCrLf & msg
            txtHelp.Text = feedbackMsg
            ToolTip1.SetToolTip(txtHelp, feedbackMsg)
        End If

        If Len(mesg) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERROR_C : " & vbCrLf & mesg
        End If
        If Len(err) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERRORS : " & vbCrLf & err
        End If

        lblIsStock.Text = ""

        ' While there is no BOM or hasErrors(True) reports a problem, the price shows 0 instead of
        ' the BOM list price, rounded to two decimals.
        If unitBOM Is Nothing OrElse hasErrors(True) Then
            lblPrice.Text = 0
        Else
            lblPrice.Text = Math.Round(unitBOM.BomListPrice, 2).ToString("#.00")

        End If
        'Price multiplier
        If inhouse AndAlso customer IsNot Nothing AndAlso unitBOM IsNot Nothing Then
            displayPrice(lblPrice, ToolTip1)
        ElseIf Not inhouse AndAlso RoleIsCustomerNet() AndAlso Not unitBOM Is Nothing And txtMultiplier.Text = "" Then
            displayPrice(lblPrice, ToolTip1)
        ElseIf Not inhouse AndAlso RoleIsCustomerNet() AndAlso Not unitBOM Is Nothing And txtMultiplier.Text <> "" Then
            displayPrice(lblPrice, ToolTip1, txtMultiplier)
        Else
            displayPrice(lblPrice, ToolTip1, txtMultiplier)
        End If

    End Sub
    ''' <summary>
    ''' The hinge goes on the side opposite the handle: a left handle gives iRight.
    ''' </summary>
    Private Function HingeLocation() As iLoc

        Return IIf(ckHandleLeft.Checked, iLoc.iRight, iLoc.iLeft)

    End Function

    ''' <summary>
    ''' Each side becomes either a towel bar (handle span text "0") or a handle (any other span).
    ''' The unused parameter object for that side stays at its defaults.
    ''' </summary>
    Private Sub setTowelBars(ByRef ishower As tShower, ByRef ipanel As PanelDims)

        ' Skips the setup only when a dimension box holds exactly "0"; other zero spellings still
        ' pass this test.
        If txtDW.Text = "0" Or txtDH.Text = "0" Then Exit Sub
        Dim lhs As New TbarParam
        If txtPSL.Text = "0" Then
            lhs.mTbarSpan = txtTBL.Text
            lhs.mFromEdge = txtPEL.Text
            ' The knob flag is set by substring match on the bar description, so any entry
            ' containing "with Knob" or "Back Knob" counts.
            lhs.mKnob = InStr(cmbBarL.Text, "with Knob") > 0 Or InStr(cmbBarL.Text, "Back Knob") > 0
            lhs.mFromBtm = txtPB.Text
            lhs.mHoleSize = Decm(cmbHoleL.Text)
        End If

        Dim rhs As New TbarParam
        If txtPSR.Text = "0" Then
            rhs.mTbarSpan = txtTBR.Text
            rhs.mFromEdge = txtPER.Text
            rhs.mKnob = InStr(cmbBarR.Text, "with Knob") > 0 Or InStr(cmbBarR.Text, "Back Knob") > 0
            rhs.mFromBtm = txtPB.Text
            rhs.mHoleSize = Decm(cmbHoleR.Text)

        End If

        Dim lhp As New HandleParam
        If Not txtPSL.Text = "0" Then
            lhp.mHandleLocation = PanelEdges.LeftEdge
            lhp.mHandleSpan = txtPSL.Text
            ' The handle is centered on the txtPB height: with txtPB 40 and span 8 the handle
            ' starts at 36 from the bottom.
            lhp.mHandleFromBtm = txtPB.Text - lhp.mHandleSpan / 2
            lhp.mHandleFromEdge = txtPEL.Text
            lhp.mHoleSize = Decm(cmbHoleL.Text)
            ' The ladder flag is set only when the selected combo index is 11 or 17, so reordering
            ' the combo list changes this result.
            lhp.mLadder = cmbBarL.SelectedIndex = 11 Or cmbBarL.SelectedIndex = 17
        End If

        Dim rhp As New HandleParam
        If Not txtPSR.Text = "0" Then
            rhp.mHandleLocation = PanelEdges.RightEdge
            rhp.mHandleSpan = txtPSR.Text
            rhp.mHandleFromBtm = txtPB.Text - rhp.mHandleSpan / 2
            rhp.mHandleFromEdge = txtPER.Text
            rhp.mHoleSize = Decm(cmbHoleR.Text)
            rhp.mLadder = cmbBarR.SelectedIndex = 11 Or cmbBarR.SelectedIndex = 17
        End If

        ' The handle-left flag goes in with all four parameter sets, so the builder gets both
        ' towel-bar and handle data for each side.
        AddEuroBypassTbar_3D(ishower, ipanel, lhs, rhs, ckHandleLeft.Checked, lhp, rhp)

    End Sub

End Class
