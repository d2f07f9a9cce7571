' Checks the Euro Glide form's inputs, then updates its feedback box and price. liveFeedback
' collects three message strings: errors, warnings and attention notes. They come from checks on
' the form fields, finish color, clamps, glass, location and the bill of materials. It shows the
' most severe group in txtHelp and then sets lblPrice. Small helpers count clamps at a location
' and euro holes on a panel, and decide which handle choices count as customer supplied. Others
' fix the maximum door height at 95, map the handle side to a hinge side, and move door and
' left-panel heights by a difference.
Option Explicit On

Partial Public Class frmEuroGlide
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When checked, the handle is on the left and HingeLocation reports the hinge on the right.
    ''' </summary>
    Friend WithEvents ckHandleLeft As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Door height. liveFeedback turns it red when it is zero or above getMaxHeight, and
    ''' fixPanelHeight_LeftOfDoor changes it directly.
    ''' </summary>
    Friend WithEvents txtDH As QE_Creator.DimensionBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtDW As QE_Creator.DimensionBox
    Friend WithEvents txtTotal As QE_Creator.DimensionBox
    ''' <summary>
    ''' Receives the combined feedback text that liveFeedback writes on every run.
    ''' </summary>
    Friend WithEvents txtHelp As System.Windows.Forms.TextBox
    Friend WithEvents cmbGlass As System.Windows.Forms.ComboBox
    Friend WithEvents cmbColor As System.Windows.Forms.ComboBox

#Region "Code"
    ''' <summary>
    ''' Lowers the door height and the left panels by htDif; a negative value raises them. For
    ''' example, a door height of 80 with htDif 0.5 becomes 79.5, and every left panel's pHeight,
    ''' pHeight2 and uHeight each drop by 0.5. CDbl throws if the box does not hold a number.
    ''' </summary>
    Private Sub fixPanelHeight_LeftOfDoor(ByVal htDif As Single)
        txtDH.Text = (CDbl(txtDH.Text) - htDif)
        ' The door box is rewritten before this early exit, so a zero difference still reformats
        ' its text. Only the panel loop is skipped.
        If htDif = 0 Then Exit Sub
        For i = 0 To UBound(mPacific.LeftPanel)
            ' Empty slots in the left-panel array are allowed and are passed over.
            If mPacific.LeftPanel(i) IsNot Nothing Then
                With mPacific.LeftPanel(i)
                    .pHeight -= htDif
                    .pHeight2 -= htDif
                    .uHeight -= htDif
                End With
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fixed at 95 for every door type, even though the error text in liveFeedback includes the
    ''' selected door name.
    ''' </summary>
    Private Function getMaxHeight() As Single
        Return 95
    End Function

    ''' <summary>
    ''' Returns True for the custom pull, knob and T-bar choices and for None. Because None counts
    ''' as customer supplied, having no handle never raises a color-availability handle warning.
    ''' </summary>
    Function custSupplied(opt As BP_Tbar) As Boolean
        If opt = BP_Tbar.custPull Then Return True
        If opt = BP_Tbar.custKnob Then Return True
        If opt = BP_Tbar.custTbar Then Return True
        If opt = BP_Tbar.None Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Counts the clamps on panel p whose hardware location equals loc. p.mClamps must be a
    ''' dimensioned array, because UBound on Nothing throws.
    ''' </summary>
    Private Function countclamp(ByVal p As PanelDims, ByVal loc As iLoc) As Integer
        countclamp = 0
        For k = 0 To UBound(p.mClamps)
            If p.mClamps(k).mHardwareLocation = loc Then
                countclamp += 1
            End If
        Next
    End Function
    ''' <summary>
    ''' Adds 1 for a top hole on the left edge and 1 for one on the right edge. Each needs both its
    ''' top distance and its edge distance to be positive. A positive bottom distance adds 2. For
    ''' example, top 3, left 2, right 0 and bottom 4 gives 1 + 2 = 3. A panel without glass or panel
    ''' data counts 0.
    ''' </summary>
    Private Function EuroCount(ByVal p As PanelDims) As Integer
        EuroCount = 0
        If p.glassLite IsNot Nothing Then
            If p.glassLite.panel IsNot Nothing Then
                Dim EuroH As EuroParam = p.glassLite.panel.mEuroHoles
                If EuroH.mTopDist > 0 And EuroH.mLeftEdge > 0 Then EuroCount += 1
                If EuroH.mTopDist > 0 And EuroH.mRightEdge > 0 Then EuroCount += 1
                If EuroH.mBtmDist > 0 Then EuroCount += 2
            End If
        End If
    End Function
    ''' <summary>
    ''' Rebuilds all feedback from scratch on each call, so the order of checks matters only for
    ''' text color and for which group is shown. Errors block the price through hasErrors. Warnings
    ''' are shown but do not decide the price here.
    ''' </summary>
    Private Sub liveFeedback()
        Dim warning As String = ""
        Dim msg As String = ""
        Dim errors As String = ""
        If cmbDoor.SelectedIndex = -1 Then errors += "! Select Door Type" & vbNewLine
        If cmbColor.SelectedIndex = -1 Or cmbColor.Text = "" Then errors += "! Select Unit Color" & vbNewLine
        If cmbGlass.SelectedIndex = -1 Or cmbGlass.Text = "" Then errors += "! Select Glass Color" & vbNewLine

        ' An exact equality test, so any fractional difference between the total box and
        ' LevelOpening() is reported.
        If dbl(txtTotal.Text) <> LevelOpening() Then errors += "! Total Opening is NOT equal to Door plus Panel(s)" & vbNewLine
        ' In each single-line If here, both the append and the red color belong to the Then part.
        ' Only the color reset runs in the Else.
        If dbl(txtTotal.Text) = 0 Then errors += "! Enter Dimension for Total Opening" & vbNewLine : txtTotal.ForeColor = Color.Red Else txtTotal.ForeColor = Color.Black
        If dbl(txtDW.Text) = 0 Then errors += "! Door Width Required" & vbNewLine : txtDW.ForeColor = Color.Red Else txtDW.ForeColor = Color.Black
        If dbl(txtDH.Text) = 0 Then errors += "! Door Height Required" & vbNewLine : txtDH.ForeColor = Color.Red Else txtDH.ForeColor = Color.Black

        If egBarLen > 118 Then warning += "! 118"" Bar length exceeded" & vbNewLine
        Dim maxheight As Single = getMaxHeight()
        If dbl(txtDH.Text) > maxheight Then errors += "! " & cmbDoor.Text & " " & maxheight & " Max Height" & vbNewLine : txtDH.ForeColor = Color.Red

        ' A fixed panel narrower than 80% of the door gives a warning. For example, a 30 door
        ' gives 24, so a 22 fixed panel is flagged.
        If dbl(txtFixed.Text) < dbl(txtDW.Text) * 0.8 Then
            'recess
            warning += "! Door size too large to recess behind fixed panel." & vbNewLine
        End If

        ' With no seat, any extra width above 0 and below 4 is an error. With a seat, the extra
        ' must reach 2 and extra plus seat must reach 4. For example, seat 1.5 with extra 2 totals
        ' 3.5 and fails the third rule, while seat 3 with extra 1.5 fails only the second.
        If dbl(txtExtra.Text) > 0 And dbl(txtExtra.Text) < 4 And egExtraSeat = 0 Then errors += "! Enter Extra Panel Width greater than 4." & vbNewLine
        If dbl(txtExtra.Text) > 0 And egExtraSeat > 0 And dbl(txtExtra.Text) < 2 Then errors += "! Enter Extra Panel Width greater than 2 when notched." & vbNewLine
        If dbl(txtExtra.Text) > 0 And egExtraSeat > 0 And egExtraSeat + dbl(txtExtra.Text) < 4 Then errors += "! Enter Extra Panel Total Width greater than 4." & vbNewLine

        If m3dPanel.hasReturn() And atWall = m3dPanel.PanelStyles.none Then errors += "! Select Wall mounting option for return panels" & vbNewLine

        If Not glassOnly() And cmbDoor.SelectedIndex <> 0 And cmbPanelInstallB.SelectedIndex = 1 Then errors += "! Low Channel Not available for 1/2"" panels" & vbNewLine

        ' In matte black, four handle types pass besides customer-supplied ones. The satin brass
        ' and black blocks below accept only Cpull_8.
        If Not glassOnly() And euroGColorOpt = euroBColorOpts.MB Then 'matte black
            If optGTW = GTWOptions.Offset2x2_Wall Then warning += "! Offset GTW Not available in this color" & vbNewLine
            If optGTW = GTWOptions.Offset2x2_Wall_Btm Then warning += "! Offset GTW Not available in this color" & vbNewLine
            If optGTW = GTWOptions.HD_Offset2H Then warning += "! Heavy Duty Offset GTW (2 Hole) Not available in this color" & vbNewLine
            If optGTW = GTWOptions.HD_Offset2H_hngSideOnly Then warning += "! Heavy Duty Offset GTW (2 Hole) Not available in this color" & vbNewLine
            If optGTW = GTWOptions.HD_Offset1H Then warning += "! Heavy Duty Offset GTW (1 Hole) Not available in this color" & vbNewLine
            If optGTW = GTWOptions.HD_Offset1H_hngSideOnly Then warning += "! Heavy Duty Offset GTW (1 Hole) Not available in this color" & vbNewLine
            If optCompressClip Then warning += "! Clips w/set screws Not available in this color" & vbNewLine
            If countGTG90clamps() > 0 Then warning += "! GTG 90 deg Clamps Not available in this color" & vbNewLine
            If euroBTB <> BP_Tbar.Cpull_8 And euroBTB <> BP_Tbar.Cpull_6 And euroBTB <> BP_Tbar.Puck_2 And euroBTB <> BP_Tbar.Ladder_8 _
                And Not custSupplied(euroBTB) Then warning += "! Handle Not available in this color" & vbNewLine
        End If

        ' The satin brass and black blocks run the same checks. The Hi channel is flagged only
        ' when euroGOpt is nonzero, which the messages tie to 1/2 inch glass.
        If Not glassOnly() And euroGColorOpt = euroBColorOpts.SB Then 'satin brass
            If atBtm = PanelStyles.Hi And euroGOpt > 0 Then warning += "! Hi Channel Not available in this color for 1/2"" glass" & vbNewLine 'Update 11/1/19
            If atWall = PanelStyles.Hi And euroGOpt > 0 Then warning += "! Hi Channel Not available in this color for 1/2"" glass" & vbNewLine 'Update 11/1/19
            If atBtm = PanelStyles.Low Then warning += "! Low Channel Not available in this color" & vbNewLine
            If atWall = PanelStyles.Low Then warning += "! Low Channel Not available in this color" & vbNewLine
            If atBtm = PanelStyles.Clip Then warning += "! No Fab Clips Not available in this color" & vbNewLine
            If atWall = PanelStyles.Clip Then warning += "! No Fab Clips Not available in this color" & vbNewLine
            If optGTW = GTWOptions.Offset2x2_Wall Then warning += "! Offset GTW Not available in this color" & vbNewLine
            If optGTW = GTWOptions.Offset2x2_Wall_Btm Then warning += "! Offset GTW Not available in this color" & vbNewLine
            If optGTW = GTWOptions.HD_Offset2H Then warning += "! Heavy Duty Offset GTW (2 Hole) Not available in this color" & vbNewLine
            If optGTW = GTWOptions.HD_Offset2H_hngSideOnly Then warning += "! Heavy Duty Offset GTW (2 Hole) Not available in this color" & vbNewLine
            If optGTW = GTWOptions.HD_Offset1H Then warning += "! Heavy Duty Offset GTW (1 Hole) Not available in this color" & vbNewLine
            If optGTW = GTWOptions.HD_Offset1H_hngSideOnly Then warning += "! Heavy Duty Offset GTW (1 Hole) Not available in this color" & vbNewLine
            If optCompressClip Then warning += "! Clips w/set screws Not available in this color" & vbNewLine
            If countGTG90clamps() > 0 Then warning += "! GTG 90 deg Clamps Not available in this color" & vbNewLine
            If euroBTB <> BP_Tbar.Cpull_8 And Not custSupplied(euroBTB) Then warning += "! Handle Not available in this color" & vbNewLine
            If ckDam.Checked Then warning += "! Door Dam Not available in this color" & vbNewLine
            If egBarLen > 72 Then warning += "! Oversized Bar Not available in this color" & vbNewLine
            Dim cn As Integer = IIf(egSpanExtra > 0, 2, 1)
            If egExtra IsNot Nothing And cn > 0 Then warning += "! Additional Bar Clamps Not available in this color" & vbNewLine
            If eg90Count > 0 Then warning += "! 90 Deg Adapter Clamps Not available in this color" & vbNewLine
        End If


        If Not glassOnly() And euroGColorOpt = euroBColorOpts.BB Then 'black
            If atBtm = PanelStyles.Hi And euroGOpt > 0 Then warning += "! Hi Channel Not available in this color for 1/2"" glass" & vbNewLine
            If atWall = PanelStyles.Hi And euroGOpt > 0 Then warning += "! Hi Channel Not available in this color for 1/2"" glass" & vbNewLine
            If atBtm = PanelStyles.Low Then warning += "! Low Channel Not available in this color" & vbNewLine
            If atWall = PanelStyles.Low Then warning += "! Low Channel Not available in this color" & vbNewLine
            If atBtm = PanelStyles.Clip Then warning += "! No Fab Clips Not available in this color" & vbNewLine
            If atWall = PanelStyles.Clip Then warning += "! No Fab Clips Not available in this color" & vbNewLine
            If optGTW = GTWOptions.Offset2x2_Wall Then warning += "! Offset GTW Not available in this color" & vbNewLine
            If optGTW = GTWOptions.Offset2x2_Wall_Btm Then warning += "! Offset GTW Not available in this color" & vbNewLine
            If optGTW = GTWOptions.HD_Offset2H Then warning += "! Heavy Duty Offset GTW (2 Hole) Not available in this color" & vbNewLine
            If optGTW = GTWOptions.HD_Offset2H_hngSideOnly Then warning += "! Heavy Duty Offset GTW (2 Hole) Not available in this color" & vbNewLine
            If optGTW = GTWOptions.HD_Offset1H Then warning += "! Heavy Duty Offset GTW (1 Hole) Not available in this color" & vbNewLine
            If optGTW = GTWOptions.HD_Offset1H_hngSideOnly Then warning += "! Heavy Duty Offset GTW (1 Hole) Not available in this color" & vbNewLine
            If optCompressClip Then warning += "! Clips w/set screws Not available in this color" & vbNewLine
            If countGTG90clamps() > 0 Then warning += "! GTG 90 deg Clamps Not available in this color" & vbNewLine
            If euroBTB <> BP_Tbar.Cpull_8 And Not custSupplied(euroBTB) Then warning += "! Handle Not available in this color" & vbNewLine
            If ckDam.Checked Then warning += "! Door Dam Not available in this color" & vbNewLine
            If egBarLen > 72 Then warning += "! Oversized Bar Not available in this color" & vbNewLine
            Dim cn As Integer = IIf(egSpanExtra > 0, 2, 1)
            If egExtra IsNot Nothing And cn > 0 Then warning += "! Additional Bar Clamps Not available in this color" & vbNewLine
            If eg90Count > 0 Then warning += "! 90 Deg Adapter Clamps Not available in this color" & vbNewLine
        End If

        If DoorPanel IsNot Nothing AndAlso (DoorPanel.glassLite Is Nothing OrElse DoorPanel.glassLite.panel Is Nothing) Then errors += TowelBarValidation(DoorPanel)

        ' The Beveled style warning needs at least one wall clamp, counted as GTW plus EG GTW
        ' clamps. The selected offset option alone is not enough.
        If Not glassOnly() And (optGTW = GTWOptions.Offset2x2_Wall Or optGTW = GTWOptions.Offset2x2_Wall_Btm) Then
            If (countGTWclampsAtWall() + countEG_GTWclampsAtWall()) > 0 Then 'updated to countEG_GTWclampsAtWall 6/19/19
                If HngFace = HingeFaces.Beveled Then warning += "! Offset GTW clamps Not available in Beveled Style" & vbNewLine
            End If
        End If

        If Not glassOnly() And (optGTW = GTWOptions.HD_Offset2H Or optGTW = GTWOptions.HD_Offset2H_hngSideOnly) Then
            If (countGTWclampsAtWall() + countEG_GTWclampsAtWall()) > 0 Then 'updated to countEG_GTWclampsAtWall 6/19/19
                If HngFace = HingeFaces.Beveled Then warning += "! Heavy Duty Offset GTW clamps (2 Hole) not available in Beveled Style" & vbNewLine
            End If
        End If

        If Not glassOnly() And (optGTW = GTWOptions.HD_Offset1H Or optGTW = GTWOptions.HD_Offset1H_hngSideOnly) Then
            If (countGTWclampsAtWall() + countEG_GTWclampsAtWall()) > 0 Then 'updated to countEG_GTWclampsAtWall 6/19/19
                If HngFace = HingeFaces.Beveled Then warning += "! Heavy Duty Offset GTW clamps (1 Hole) not available in Beveled Style" & vbNewLine
            End If
        End If

        '12/13/16 require at least 2 clamps
        If DoorPanel IsNot Nothing Then
            ' A narrow inline buttress panel next to the door needs support. It must have angle 0
            ' and seat under 5, fewer than two clamps on the door-facing side, and no euro holes.
            ' With a second panel beyond it, GTG clamps are asked for. Otherwise GTW clamps are
            ' asked for unless a wall mount is chosen and applyFace is set. For example, seat 4
            ' with one clamp and no wall option gives the GTW error.
            If DoorPanel.pLocation = iLoc.iDoorLeft And LeftPanel(0) IsNot Nothing Then
                If LeftPanel(0).pAngle = 0 And LeftPanel(0).pType = m3dPanel.panelTypes.ButtressPanel Then
                    If LeftPanel(0).pSeat1 < 5 Then
                        If countclamp(LeftPanel(0), iLoc.iLeft) < 2 Then
                            If EuroCount(LeftPanel(0)) = 0 Then
                                If LeftPanel(1) IsNot Nothing Then
                                    errors += "! Add 2 GTG clamps to narrow inline or increase panel width" & vbNewLine
                                Else
                                    If atWall = PanelStyles.none Or Not applyFace Then errors += "! Add 2 GTW clamps to narrow inline or increase panel width" & vbNewLine
                                End If
                            End If
                        End If
                    End If
                End If
            ElseIf DoorPanel.pLocation = iLoc.iDoorRight And RightPanel(0) IsNot Nothing Then
                If RightPanel(0).pAngle = 0 And RightPanel(0).pType = m3dPanel.panelTypes.ButtressPanel Then
                    If RightPanel(0).pSeat1 < 5 Then
                        If countclamp(RightPanel(0), iLoc.iRight) < 2 Then
                            If EuroCount(RightPanel(0)) = 0 Then
                                If RightPanel(1) IsNot Nothing Then
                                    errors += "! Add 2 GTG clamps to narrow inline or increase panel width" & vbNewLine
                                Else
                                    If atWall = PanelStyles.none Or Not applyFace Then errors += "! Add 2 GTW clamps to narrow inline or increase panel width" & vbNewLine
                                End If
                            End If

                        End If
                    End If
                End If
            End If
        End If

        If DoorPanel IsNot Nothing Then
            With DoorPanel
                If .glassLite IsNot Nothing Then
                    If .glassLite.panel IsNot Nothing Then
                        errors += TowelBarValidation(DoorPanel)
                    End If
                End If
            End With
        End If
        If egFixed IsNot Nothing Then
            With egFixed
                If .glassLite IsNot Nothing Then
                    If .glassLite.panel IsNot Nothing Then
                        errors += TowelBarValidation(egFixed)
                    End If
                End If
            End With
        End If
        If egExtra IsNot Nothing Then
            With egExtra
                If .glassLite IsNot Nothing Then
                    If .glassLite.panel IsNot Nothing Then
                        errors += TowelBarValidation(egExtra)
                    End If
                End If
            End With
        End If
        ' Each side panel with glass gets a capacity check, a 1.5 minimum-width check and
        ' towel-bar validation. The message index is one-based, so slot 0 prints as LeftPanel(1).
        For a = 0 To UBound(LeftPanel)
            If LeftPanel(a) IsNot Nothing Then
                If LeftPanel(a).glassLite IsNot Nothing Then
                    If LeftPanel(a).glassLite.panel IsNot Nothing Then
                        With LeftPanel(a).glassLite.panel
                            errors += GlassCapacityFeedback(.topwidth, .panelheight, .glasscolor, .glassthick)
                            If .PanelWidth < 1.5 Then
                                errors += "! 1 1/2"" minimum width limit. LeftPanel(" & (a + 1) & ") " & Frac(.panelwidth) & vbNewLine
                            End If
                        End With
                        errors += TowelBarValidation(LeftPanel(a))
                    End If
                End If
            End If
        Next
        For a = 0 To UBound(RightPanel)
            If RightPanel(a) IsNot Nothing Then
                If RightPanel(a).glassLite IsNot Nothing Then
                    If RightPanel(a).glassLite.panel IsNot Nothing Then
                        With RightPanel(a).glassLite.panel
                            errors += GlassCapacityFeedback(.topwidth, .panelheight, .glasscolor, .glassthick)
                            If .PanelWidth < 1.5 Then
                                errors += "! 1 1/2"" minimum width limit. RightPanel(" & (a + 1) & ") " & Frac(.panelwidth) & vbNewLine
                            End If
                        End With
                        errors += TowelBarValidation(RightPanel(a))
                    End If
                End If
            End If
        Next
        ' When euroGOpt is nonzero, only Clear, SatinEtched, LowIron and Rain glass are accepted.
        If euroGOpt <> 0 Then 'No 1/2" blank panels available
            If euroGGlassOpt <> euroBGlassOpts.Clear And euroGGlassOpt <> euroBGlassOpts.SatinEtched And euroGGlassOpt <> euroBGlassOpts.LowIron And euroGGlassOpt <> euroBGlassOpts.Rain Then
                errors += "! Glass color not available in 1/2"" " & vbNewLine
            End If
        End If


        If DoorPanel IsNot Nothing Then
            If DoorPanel.glassLite IsNot Nothing Then
                ' gp is typed Object, so these members are resolved at run time. A 37 wide door
                ' fails the 36 limit, a 15 wide door fails the 16 minimum, and exactly 16 or 36
                ' passes.
                Dim gp As Object = DoorPanel.glassLite.panel
                If gp IsNot Nothing Then
                    If gp.glassWeight > 100 Then errors += "! 100 lb panel weight limit reached for Euro Glide." & vbNewLine
                    If gp.PanelWidth > 36 Then errors += "! 36"" max panel width limit reached for Euro Glide." & vbNewLine
                    If gp.PanelWidth < 16 Then errors += "! 16"" minimum panel width limit." & vbNewLine
                    errors += GlassCapacityFeedback(gp.topWidth, gp.PanelHeight, gp.GlassColor, gp.glassthick)
                End If
            End If
        End If

        ' Trim makes a PO or builder entry that is only spaces count as missing.
        If inhouse Then
            If tPO.Text.Trim = "" Then errors += "! PO required" & vbNewLine
            If tBuilder.Text.Trim = "" Then errors += "! Builder & Lot Information required" & vbNewLine
        End If

        ' The location code in tLoc decides which glass source check applies. Codes 01 and 07 test
        ' one list and codes 03, 04 and 06 test the other, and any other code skips both.
        If (tLoc.Text = "01" Or tLoc.Text = "07") And HasGlassNotAvailableInPO() Then
            errors += String.Format("! {0} only available from NC Tempering.", cmbGlass.Text) & vbNewLine
        End If
        If (tLoc.Text = "03" Or tLoc.Text = "04" Or tLoc.Text = "06") And HasGlassNotAvailableInNC() Then
            errors += String.Format("! {0} only available from PO Tempering.", cmbGlass.Text) & vbNewLine
        End If
        If hasMissingPart Then warning += "! BOM has missing part" & vbNewLine
        If ComingSoon <> "" Then warning += "! Part cannot be used : " & ComingSoon & vbNewLine
        If SupplyIssue <> "" Then warning += "! Supply Chain Issue : " & SupplyIssue & vbNewLine & "  Check ETA calculator for recommended alternatives" & vbNewLine

        ' Items in msg are informational and get the orange ATTENTION heading, not the red ones.
        If PowderCoat(cmbColor.Text) Then msg += "! Powder Coated color option, Extended lead time " & vbNewLine

        msg += SoldAsIs()
        msg += glassOversizedForTruck()

        ' Receives errors after every other check has added to it.
        checkBomNegatives(errors, unitBOM)

        ' The display is cleared first, so a run with no messages leaves the box empty.
        txtHelp.Text = ""
        ToolTip1.SetToolTip(txtHelp, "")
        ' Each later block replaces the text: errors beat warnings, and warnings beat attention
        ' notes. The tooltip is set only here, so with warnings or errors present it still holds
        ' the attention text, or stays empty if there is none.
        If Len(msg) > 0 Then
            txtHelp.ForeColor = Color.Orange
            Dim tip As String = "ATTENTION : " & vbNewLine & msg
            txtHelp.Text = tip
            ToolTip1.SetToolTip(txtHelp, tip)
        End If


        If Len(warning) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERROR_C : " & vbNewLine & warning
        End If

        If Len(errors) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERRORS : " & vbNewLine & errors
        End If
        lblIsStock.Text = ""
        ' The price is 0 with no BOM or when hasErrors(True) is true. Otherwise it is rounded to 2
        ' places with "#.00", so 1234.567 shows as 1234.57 and 0.5 shows as .50.
        If unitBOM Is Nothing OrElse hasErrors(True) Then
            lblPrice.Text = 0
        Else
            lblPrice.Text = Math.Round(unitBOM.BomListPrice, 2).ToString("#.00")
        End If

        ' Only an in-house user with a customer and a BOM, or a customer-net role with a blank
        ' multiplier, gets the call without txtMultiplier. Every other case passes the multiplier
        ' box.
        If inhouse AndAlso customer IsNot Nothing AndAlso unitBOM IsNot Nothing Then
            displayPrice(lblPrice, ToolTip1)
        ElseIf (Not inhouse AndAlso RoleIsCustomerNet() AndAlso unitBOM IsNot Nothing) And txtMultiplier.Text = "" Then
            displayPrice(lblPrice, ToolTip1)
        ElseIf (Not inhouse AndAlso RoleIsCustomerNet() AndAlso unitBOM IsNot Nothing) And txtMultiplier.Text <> "" Then
            displayPrice(lblPrice, ToolTip1, txtMultiplier)
        Else
            displayPrice(lblPrice, ToolTip1, txtMultiplier)
        End If

    End Sub
    ''' <summary>
    ''' The hinge is on the side opposite the handle: a left handle gives iRight, and otherwise
    ''' iLeft.
    ''' </summary>
    Private Function HingeLocation() As iLoc
        Return IIf(ckHandleLeft.Checked, iLoc.iRight, iLoc.iLeft)
    End Function
#End Region

End Class
