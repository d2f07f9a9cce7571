' Checks the shower configuration on this form and reports the result in txtHelp, then sets the
' price label. liveFeedback collects three separate message buffers from the combo boxes,
' dimension boxes, panel arrays and BOM helpers: general errors, color and hardware availability
' errors, and alerts. It then writes them out so that general errors replace availability errors,
' and availability errors replace alerts. Much of the state it reads is held elsewhere in the
' partial class, including GlassThick, optGTW, atBtm, atWall, atTop, LeftPanel, RightPanel and
' unitBOM. readCmbOptionGL turns the GlassThick setting into inches, and setTowelBar passes the
' towel bar fields to AddTbar_3D.
Partial Public Class frmNiagara
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the tooltip that repeats the alert text on txtHelp. It is cleared on each feedback run
    ''' and is also passed to displayPrice.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Width box. liveFeedback turns its text red when the value is zero and black otherwise, and
    ''' treats the exact text "0" as a special case for side panels and towel bars.
    ''' </summary>
    Friend WithEvents txtDW As DimensionBox
    ''' <summary>
    ''' Output area for all feedback. Its ForeColor shows the severity of the text it is showing:
    ''' orange for alerts, red for errors.
    ''' </summary>
    Friend WithEvents txtHelp As TextBox
    ''' <summary>
    ''' Besides being required, its Text is put into the tempering-location messages.
    ''' </summary>
    Friend WithEvents cmbGlass As ComboBox
    Friend WithEvents cmbColor As ComboBox
    Friend WithEvents cmbOptionGL As ComboBox
    ''' <summary>
    ''' Base install choice. Index 1 is rejected for a unit that is not glass-only when GlassThick
    ''' is nonzero.
    ''' </summary>
    Friend WithEvents cmbPanelInstallB As ComboBox

    ''' <summary>
    ''' Runs every check again from the start and builds plain strings. Each entry is one line that
    ''' starts with "! " and ends with vbCrLf. Nothing is returned: the results go into txtHelp,
    ''' ToolTip1 and lblPrice.
    ''' </summary>
    Private Sub liveFeedback()
        ' General required-field, geometry and BOM errors. When this is not empty it decides what
        ' txtHelp shows. It is also passed to reviewDuplicateClamps and checkBomNegatives.
        Dim errorMsg As String = ""
        ' Color and hardware availability conflicts. They are shown only when errorMsg is empty.
        Dim errorMsg_C As String = ""
        ' Informational notices shown in orange. Any error overrides them in txtHelp.
        Dim alertMsg As String = ""

        ' A color counts as missing if either there is no selected index or the text is empty. Or
        ' evaluates both sides.
        If cmbColor.SelectedIndex = -1 Or cmbColor.Text = "" Then
            errorMsg += "! Select Unit Color" & vbCrLf
        End If
        If cmbGlass.SelectedIndex = -1 Or cmbGlass.Text = "" Then
            errorMsg += "! Select Glass Color" & vbCrLf
        End If

        ' Only the index is tested here. Typed text alone does not satisfy this check.
        If cmbOptionGL.SelectedIndex = -1 Then errorMsg += "! Select Glass Option" & vbCrLf

        ' The install options are required only when hasPanels() is true. Because And does not
        ' short-circuit, hasPanels() is called even when an option is already selected.
        If cmbPanelInstallB.SelectedIndex = -1 And hasPanels() Then errorMsg += "! Select Base Install Option" & vbCrLf
        If cmbPanelInstallW.SelectedIndex = -1 And hasPanels() Then errorMsg += "! Select Wall Install Option" & vbCrLf

        ' A zero value counts as missing. ForeColor is set on both branches, so the box color
        ' follows the current value on every run.
        If dbl(txtDW.Text) = 0 Then
            errorMsg += "! Width Required" & vbCrLf
            txtDW.ForeColor = Color.Red
        Else
            txtDW.ForeColor = Color.Black
        End If
        If dbl(txtDH.Text) = 0 Then
            errorMsg += "! Height Required" & vbCrLf
            txtDH.ForeColor = Color.Red
        Else
            txtDH.ForeColor = Color.Black
        End If
        If dbl(txtUH.Text) = 0 Then
            errorMsg += "! Unit Height Required" & vbCrLf
            txtUH.ForeColor = Color.Red
        Else
            txtUH.ForeColor = Color.Black
        End If
        ' A unit height below the panel height is rejected; an empty one keeps the red of the
        ' check above.
        If dbl(txtUH.Text) < dbl(txtDH.Text) Then
            ' Example: unit height 0 with panel height 72 fails both this check and the earlier
            ' one, so both the "Required" and the "less than" messages are added.
            errorMsg += "! Unit Height cannot be less than Panel Height" & vbCrLf
            txtUH.ForeColor = Color.Red
        ElseIf dbl(txtUH.Text) <> 0 Then
            txtUH.ForeColor = Color.Black
        End If

        '   warning if 1/2 glass and low is selected
        If Not glassOnly() And CInt(GlassThick) <> 0 And cmbPanelInstallB.SelectedIndex = 1 Then errorMsg += "! Low Channel Not available for 1/2"" panels" & vbCrLf

        '   warning if GL color not available in 1/2"
        If HasGlassNotAvailableInHalfInch() Then errorMsg += "! 1/2"" glass Not available in this color" & vbCrLf

        '   warning if MB is selected
        '   Available - channel, J-clip, fab clip, & no fab clips
        If Not glassOnly() And translateHdColor(optHDColor) = m3dPanel.pHdColor.MB Then
            ' hasPanels gates the per-location hardware checks. Each matching option adds its own
            ' line to errorMsg_C.
            If hasPanels() Then
                ' optGTW holds a single value, so at most one of these six lines matches. The two
                ' offset variants share the same message text.
                If optGTW = GTWOptions.Offset2x2_Wall Then errorMsg_C += "! Offset GTW Not available in this color" & vbCrLf
                If optGTW = GTWOptions.Offset2x2_Wall_Btm Then errorMsg_C += "! Offset GTW Not available in this color" & vbCrLf
                If optGTW = GTWOptions.HD_Offset2H Then errorMsg_C += "! Heavy Duty Offset GTW (2 Hole) Not available in this color" & vbCrLf
                If optGTW = GTWOptions.HD_Offset2H_hngSideOnly Then errorMsg_C += "! Heavy Duty Offset GTW (2 Hole) Not available in this color" & vbCrLf
                If optGTW = GTWOptions.HD_Offset1H Then errorMsg_C += "! Heavy Duty Offset GTW (1 Hole) Not available in this color" & vbCrLf
                If optGTW = GTWOptions.HD_Offset1H_hngSideOnly Then errorMsg_C += "! Heavy Duty Offset GTW (1 Hole) Not available in this color" & vbCrLf

                ' This flag and the three clamp counts are checked only under hasPanels. Any
                ' nonzero count adds the message.
                If optCompressClip Then errorMsg_C += "! Clips w/set screws Not available in this color" & vbCrLf
                If countGTG135clamps() > 0 Then errorMsg_C += "! GTG 135 deg Clamps Not available in this color" & vbCrLf
                If countGTG90clamps() > 0 Then errorMsg_C += "! GTG 90 deg Clamps Not available in this color" & vbCrLf
                If countGTG180clamps() > 0 Then errorMsg_C += "! GTG 180 deg Clamps Not available in this color" & vbCrLf
            End If
        End If

        '   warning if PN is selected
        '   Available - channel, J-clip
        If Not glassOnly() And translateHdColor(optHDColor) = m3dPanel.pHdColor.PN Then
            ' Checks the channel style at the bottom, wall and top. Hi is rejected only when
            ' GlassThick is nonzero, and Clip is checked only at the bottom and wall.
            If hasPanels() Then
                ' Each location is tested separately. Example: Hi channel at both the bottom and
                ' the wall with nonzero GlassThick adds the same message twice.
                If atBtm = PanelStyles.Hi And CInt(GlassThick) > 0 Then errorMsg_C += "! Hi Channel Not available in this color for 1/2"" glass" & vbCrLf
                If atWall = PanelStyles.Hi And CInt(GlassThick) > 0 Then errorMsg_C += "! Hi Channel Not available in this color for 1/2"" glass" & vbCrLf
                If atTop = PanelStyles.Hi And CInt(GlassThick) > 0 Then errorMsg_C += "! Hi Channel Not available in this color for 1/2"" glass" & vbCrLf
                If atBtm = PanelStyles.Low Then errorMsg_C += "! Low Channel Not available in this color" & vbCrLf
                If atWall = PanelStyles.Low Then errorMsg_C += "! Low Channel Not available in this color" & vbCrLf
                If atTop = PanelStyles.Low Then errorMsg_C += "! Low Channel Not available in this color" & vbCrLf
                If atBtm = PanelStyles.Clip Then errorMsg_C += "! No Fab Clips Not available in this color" & vbCrLf
                If atWall = PanelStyles.Clip Then errorMsg_C += "! No Fab Clips Not available in this color" & vbCrLf

                If optGTW = GTWOptions.Offset2x2_Wall Then errorMsg_C += "! Offset GTW Not available in this color" & vbCrLf
                If optGTW = GTWOptions.Offset2x2_Wall_Btm Then errorMsg_C += "! Offset GTW Not available in this color" & vbCrLf
                If optGTW = GTWOptions.HD_Offset2H Then errorMsg_C += "! Heavy Duty Offset GTW (2 Hole) Not available in this color" & vbCrLf
                If optGTW = GTWOptions.HD_Offset2H_hngSideOnly Then errorMsg_C += "! Heavy Duty Offset GTW (2 Hole) Not available in this color" & vbCrLf
                If optGTW = GTWOptions.HD_Offset1H Then errorMsg_C += "! Heavy Duty Offset GTW (1 Hole) Not available in this color" & vbCrLf
                If optGTW = GTWOptions.HD_Offset1H_hngSideOnly Then errorMsg_C += "! Heavy Duty Offset GTW (1 Hole) Not available in this color" & vbCrLf

                If optCompressClip Then errorMsg_C += "! Clips w/set screws Not available in this color" & vbCrLf
                ' The two Sleeve Over counts are checked only in this color block.
                If countSO135clips() > 0 Then errorMsg_C += "! Sleeve Over 135 deg Not available in this color" & vbCrLf
                If countSOADJclips() > 0 Then errorMsg_C += "! Sleeve Over ADJ Not available in this color" & vbCrLf
                If countGTG135clamps() > 0 Then errorMsg_C += "! GTG 135 deg Clamps Not available in this color" & vbCrLf
                If countGTG90clamps() > 0 Then errorMsg_C += "! GTG 90 deg Clamps Not available in this color" & vbCrLf
                If countGTG180clamps() > 0 Then errorMsg_C += "! GTG 180 deg Clamps Not available in this color" & vbCrLf
                ' The fixed 180 clamp count is checked in this block and in the next two, but not
                ' in the earlier color block.
                If countGTG180Fclamps() > 0 Then errorMsg_C += "! GTG 180 deg Fixed Clamps Not available in this color" & vbCrLf
            End If
        End If

        '   warning if Brushed Bronze is selected
        '   UFC - available
        '   No Fab - available
        '   Channel - not available
        '   J-Clip - not available
        If Not glassOnly() And translateHdColor(optHDColor) = m3dPanel.pHdColor.BB Then
            ' This alert is added whenever the color matches and the unit is not glass-only, even
            ' with no panels, and it sits alongside any errors below.
            alertMsg += "If the CRL Brushed Bronze color is needed, convert to Direct Glass & order as 3rd party hardware" & vbCrLf
            ' Unlike the blocks above and below, this one has no Hi channel check. Only Low and
            ' Clip styles are rejected.
            If hasPanels() Then
                If atBtm = PanelStyles.Low Then errorMsg_C += "! Low Channel Not available in this color" & vbCrLf
                If atWall = PanelStyles.Low Then errorMsg_C += "! Low Channel Not available in this color" & vbCrLf
                If atTop = PanelStyles.Low Then errorMsg_C += "! Low Channel Not available in this color" & vbCrLf
                If atBtm = PanelStyles.Clip Then errorMsg_C += "! No Fab Clips Not available in this color" & vbCrLf
                If atWall = PanelStyles.Clip Then errorMsg_C += "! No Fab Clips Not available in this color" & vbCrLf

                If optGTW = GTWOptions.Offset2x2_Wall Then errorMsg_C += "! Offset GTW Not available in this color" & vbCrLf
                If optGTW = GTWOptions.Offset2x2_Wall_Btm Then errorMsg_C += "! Offset GTW Not available in this color" & vbCrLf
                If optGTW = GTWOptions.HD_Offset2H Then errorMsg_C += "! Heavy Duty Offset GTW (2 Hole) Not available in this color" & vbCrLf
                If optGTW = GTWOptions.HD_Offset2H_hngSideOnly Then errorMsg_C += "! Heavy Duty Offset GTW (2 Hole) Not available in this color" & vbCrLf
                If optGTW = GTWOptions.HD_Offset1H Then errorMsg_C += "! Heavy Duty Offset GTW (1 Hole) Not available in this color" & vbCrLf
                If optGTW = GTWOptions.HD_Offset1H_hngSideOnly Then errorMsg_C += "! Heavy Duty Offset GTW (1 Hole) Not available in this color" & vbCrLf

                If optCompressClip Then errorMsg_C += "! Clips w/set screws Not available in this color" & vbCrLf
                If countGTG135clamps() > 0 Then errorMsg_C += "! GTG 135 deg Clamps Not available in this color" & vbCrLf
                If countGTG90clamps() > 0 Then errorMsg_C += "! GTG 90 deg Clamps Not available in this color" & vbCrLf
                If countGTG180clamps() > 0 Then errorMsg_C += "! GTG 180 deg Clamps Not available in this color" & vbCrLf
                If countGTG180Fclamps() > 0 Then errorMsg_C += "! GTG 180 deg Fixed Clamps Not available in this color" & vbCrLf
            End If
        End If

        '   warning if SB is selected
        '   Available - channel, J-clip
        If Not glassOnly() And translateHdColor(optHDColor) = m3dPanel.pHdColor.SB Then
            ' Applies the same rules as the second color block, except for the two Sleeve Over
            ' counts.
            If hasPanels() Then
                If atBtm = PanelStyles.Hi And CInt(GlassThick) > 0 Then errorMsg_C += "! Hi Channel Not available in this color for 1/2"" glass" & vbCrLf
                If atWall = PanelStyles.Hi And CInt(GlassThick) > 0 Then errorMsg_C += "! Hi Channel Not available in this color for 1/2"" glass" & vbCrLf
                If atTop = PanelStyles.Hi And CInt(GlassThick) > 0 Then errorMsg_C += "! Hi Channel Not available in this color for 1/2"" glass" & vbCrLf
                If atBtm = PanelStyles.Low Then errorMsg_C += "! Low Channel Not available in this color" & vbCrLf
                If atWall = PanelStyles.Low Then errorMsg_C += "! Low Channel Not available in this color" & vbCrLf
                If atTop = PanelStyles.Low Then errorMsg_C += "! Low Channel Not available in this color" & vbCrLf
                If atBtm = PanelStyles.Clip Then errorMsg_C += "! No Fab Clips Not available in this color" & vbCrLf
                If atWall = PanelStyles.Clip Then errorMsg_C += "! No Fab Clips Not available in this color" & vbCrLf

                If optGTW = GTWOptions.Offset2x2_Wall Then errorMsg_C += "! Offset GTW Not available in this color" & vbCrLf
                If optGTW = GTWOptions.Offset2x2_Wall_Btm Then errorMsg_C += "! Offset GTW Not available in this color" & vbCrLf
                If optGTW = GTWOptions.HD_Offset2H Then errorMsg_C += "! Heavy Duty Offset GTW (2 Hole) Not available in this color" & vbCrLf
                If optGTW = GTWOptions.HD_Offset2H_hngSideOnly Then errorMsg_C += "! Heavy Duty Offset GTW (2 Hole) Not available in this color" & vbCrLf
                If optGTW = GTWOptions.HD_Offset1H Then errorMsg_C += "! Heavy Duty Offset GTW (1 Hole) Not available in this color" & vbCrLf
                If optGTW = GTWOptions.HD_Offset1H_hngSideOnly Then errorMsg_C += "! Heavy Duty Offset GTW (1 Hole) Not available in this color" & vbCrLf

                If optCompressClip Then errorMsg_C += "! Clips w/set screws Not available in this color" & vbCrLf
                If countGTG135clamps() > 0 Then errorMsg_C += "! GTG 135 deg Clamps Not available in this color" & vbCrLf
                If countGTG90clamps() > 0 Then errorMsg_C += "! GTG 90 deg Clamps Not available in this color" & vbCrLf
                If countGTG180clamps() > 0 Then errorMsg_C += "! GTG 180 deg Clamps Not available in this color" & vbCrLf
                If countGTG180Fclamps() > 0 Then errorMsg_C += "! GTG 180 deg Fixed Clamps Not available in this color" & vbCrLf
            End If
        End If

        '   Error if U-channel is too long
        If Not glassOnly() And mPacificPartsCalculation.ChanTooLong Then errorMsg += "! U-Channel requirement longer than full length material " & vbCrLf
        '   Error if Header is too long
        If Not glassOnly() And mPacificPartsCalculation.headerTooLong Then errorMsg += "! Header requirement longer than full length material " & vbCrLf

        '   left panel not allowed when deduction reduces width to 0
        If txtDW.Text = "0" Then
            ' Reached only when the width text is exactly "0". The message is added only if both
            ' the first left panel and the first right panel exist.
            If Not LeftPanel(0) Is Nothing AndAlso Not RightPanel(0) Is Nothing Then
                errorMsg += "! Left & Right panels not allowed in this situation" & vbCrLf
            End If
        End If

        '   Niagara Specific Validations
        '   Pacific Validations & Reviews - 03.13.2023

        If Not glassOnly() And (optGTW = GTWOptions.Offset2x2_Wall Or _
                                    optGTW = GTWOptions.Offset2x2_Wall_Btm) AndAlso _
                                     NiaCountGTWclampsAtWall() > 0 AndAlso HngFace = HingeFaces.Beveled Then
            ' Four conditions must all hold: the unit is not glass-only, the option is one of the
            ' two offset wall choices, at least one GTW clamp is at the wall, and the hinge face
            ' is Beveled.
            errorMsg_C += "! Offset GTW clamps Not available in Beveled Style" & vbCrLf
        End If
        ' Each heavy-duty variant, including the hinge-side-only ones, has its own block with the
        ' same clamp-count and Beveled conditions.
        If Not glassOnly() And (optGTW = GTWOptions.HD_Offset2H) AndAlso _
            NiaCountGTWclampsAtWall() > 0 AndAlso HngFace = HingeFaces.Beveled Then
            errorMsg_C += "! Heavy Duty Offset GTW clamps (2 Hole) not available in Beveled Style" & vbCrLf
        End If
        If Not glassOnly() And (optGTW = GTWOptions.HD_Offset2H_hngSideOnly) AndAlso _
            NiaCountGTWclampsAtWall() > 0 AndAlso HngFace = HingeFaces.Beveled Then
            errorMsg_C += "! Heavy Duty Offset GTW clamps (2 Hole) not available in Beveled Style" & vbCrLf
        End If
        If Not glassOnly() And (optGTW = GTWOptions.HD_Offset1H) AndAlso _
            NiaCountGTWclampsAtWall() > 0 AndAlso HngFace = HingeFaces.Beveled Then
            errorMsg_C += "! Heavy Duty Offset GTW clamps (1 Hole) not available in Beveled Style" & vbCrLf
        End If
        If Not glassOnly() And (optGTW = GTWOptions.HD_Offset1H_hngSideOnly) AndAlso _
            NiaCountGTWclampsAtWall() > 0 AndAlso HngFace = HingeFaces.Beveled Then
            errorMsg_C += "! Heavy Duty Offset GTW clamps (1 Hole) not available in Beveled Style" & vbCrLf
        End If


        ' A missing wall connection is a general error even for a glass-only unit.
        If atWall = PanelStyles.none Then
            errorMsg += "! Insufficient panel support. Include a connection method for the wall" & vbCrLf
        End If
        '   At least one support panel is expected at this time
        If LeftPanel(0) Is Nothing And RightPanel(0) Is Nothing Then
            ' Only the first element of each array is tested. And evaluates both comparisons.
            errorMsg += "! Configuration expected to have at least one support panel" & vbCrLf
        End If

        '   check panel heights
        errorMsg += validatePanelHeights(txtUH.Text, lblLev.Text, "Level")

        '   Check if LeftPanel need capacity validation
        For ii As Integer = 0 To UBound(LeftPanel)
            ' The AndAlso chain reaches glassLite.panel only after each parent is confirmed
            ' present. Empty slots in the array are skipped.
            If Not LeftPanel(ii) Is Nothing AndAlso Not LeftPanel(ii).glassLite Is Nothing AndAlso Not LeftPanel(ii).glassLite.panel Is Nothing Then
                With LeftPanel(ii).glassLite.panel
                    ' Capacity is checked from the top width, height, color and thickness of each
                    ' panel.
                    errorMsg += GlassCapacityFeedback(.topwidth, .panelheight, .glasscolor, .glassthick)
                    ' A panel with clamps needs at least 2", and any other panel needs 1 1/2".
                    ' Example: 1.75 passes without clamps but fails with them, and with clamps
                    ' 1.25 gets only the 2" message because of the ElseIf.
                    If .mclamps.length > 0 And .PanelWidth < 2 Then
                        ' ii + 1 gives a 1-based position in the message. Frac formats the width.
                        errorMsg += "! 2"" minimum width limit. LeftPanel(" & ii + 1 & ") " & Frac(.panelwidth) & vbCrLf
                    ElseIf .PanelWidth < 1.5 Then
                        errorMsg += "! 1 1/2"" minimum width limit. LeftPanel(" & ii + 1 & ") " & Frac(.panelwidth) & vbCrLf
                    End If

                End With
                '   Check Tbar requirements
                errorMsg += TowelBarValidation(LeftPanel(ii))
            End If
        Next
        '   Check if RightPanel need capacity validation
        For ii As Integer = 0 To UBound(RightPanel)
            ' Applies the same guards and limits as the left-panel loop, with RightPanel named in
            ' the messages.
            If Not RightPanel(ii) Is Nothing AndAlso Not RightPanel(ii).glassLite Is Nothing AndAlso Not RightPanel(ii).glassLite.panel Is Nothing Then
                With RightPanel(ii).glassLite.panel
                    errorMsg += GlassCapacityFeedback(.topwidth, .panelheight, .glasscolor, .glassthick)
                    If .mclamps.length > 0 And .PanelWidth < 2 Then
                        errorMsg += "! 2"" minimum width limit. RightPanel(" & ii + 1 & ") " & Frac(.panelwidth) & vbCrLf
                    ElseIf .PanelWidth < 1.5 Then
                        errorMsg += "! 1 1/2"" minimum width limit. RightPanel(" & ii + 1 & ") " & Frac(.panelwidth) & vbCrLf
                    End If
                End With
                '   Check Tbar requirements
                errorMsg += TowelBarValidation(RightPanel(ii))
            End If
        Next

        ' Runs after the per-panel checks and receives errorMsg.
        reviewDuplicateClamps(errorMsg)

        '   Niagara Specific Validations
        '   Powder Coated Color Alert
        If PowderCoat(cmbColor.Text) Then
            ' An alert only. A powder-coated color never blocks pricing.
            alertMsg += "! Powder Coated color option, Extended lead time " & vbCrLf
        End If

        '   inhouse validations
        If inhouse Then
            ' Trim makes text that is only whitespace count as missing. These two fields are
            ' required only when inhouse is set.
            If tPO.Text.Trim = "" Then errorMsg += "! PO required" & vbCrLf
            If tBuilder.Text.Trim = "" Then errorMsg += "! Builder & Lot Information required" & vbCrLf
        End If

        '   Niagara Specific Location Validations
        '   Validate that Glass Type is available in Niagara Falls Plant
        If (tLoc.Text = "01" Or tLoc.Text = "07") And HasGlassNotAvailableInPO() Then
            ' Location codes "01" and "07" are checked against one glass list, and "03", "04" and
            ' "06" against the other. Any other code skips both checks.
            errorMsg += String.Format("! {0} only available from NC Tempering.", cmbGlass.Text) & vbCrLf
        End If
        '   Validate that Glass Type is available in Niagara Falls Plant
        If (tLoc.Text = "03" Or tLoc.Text = "04" Or tLoc.Text = "06") And HasGlassNotAvailableInNC() Then
            errorMsg += String.Format("! {0} only available from PO Tempering.", cmbGlass.Text) & vbCrLf
        End If

        '   Alert on missing parts      01.05.2018
        If hasMissingPart Then errorMsg_C += "! BOM has missing part" & vbCrLf
        ' ComingSoon and SupplyIssue are non-empty only when they carry the text to show after the
        ' colon.
        If ComingSoon <> "" Then errorMsg_C += "! Part cannot be used : " & ComingSoon & vbCrLf
        ' The supply message takes two lines. The second line points to the ETA calculator.
        If SupplyIssue <> "" Then errorMsg_C += "! Supply Chain Issue : " & SupplyIssue & vbCrLf & _
                                                "  Check ETA calculator for recommended alternatives" & vbCrLf

        '   check BOM warnings
        alertMsg += SoldAsIs()
        ' Both helpers return strings that are added to the alerts without being checked.
        alertMsg += glassOversizedForTruck()

        '   check bom for negative quantities
        checkBomNegatives(errorMsg, unitBOM)

        ' Clears the text and tooltip so that messages from the previous run do not remain when
        ' the new run finds nothing.
        txtHelp.Text = ""
        ToolTip1.SetToolTip(txtHelp, "")
        Dim tipMSG As String
        ' The messages are written in increasing priority, each one replacing the last. The
        ' tooltip is set only here, so with an alert and an error together, txtHelp shows ERRORS
        ' while the tooltip still shows ATTENTION.
        If Len(alertMsg) > 0 Then
            txtHelp.ForeColor = Color.Orange
            tipMSG = "ATTENTION : " & vbCrLf & alertMsg
            txtHelp.Text = tipMSG
            ToolTip1.SetToolTip(txtHelp, tipMSG)
        End If
        ' This assignment replaces the alert text instead of adding to it. The color changes to
        ' red at the same time.
        If Len(errorMsg_C) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERROR_C : " & vbCrLf & errorMsg_C
        End If
        If Len(errorMsg) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERRORS : " & vbCrLf & errorMsg
        End If


        ' OrElse skips hasErrors when there is no BOM. In that case, or when errors are found, the
        ' label shows 0.
        If unitBOM Is Nothing OrElse hasErrors(True) Then
            lblPrice.Text = 0
        Else
            ' "#.00" keeps two decimals but drops a leading zero. For example, 1234.567 gives
            ' "1234.57" and 0.5 gives ".50".
            lblPrice.Text = Math.Round(unitBOM.BomListPrice, 2).ToString("#.00")
        End If

        ' An inhouse user with a customer and a BOM, or a user who is not inhouse with the
        ' customer-net role, a BOM and an empty multiplier, gets the two-argument call. Every
        ' other case passes txtMultiplier.
        If Inhouse AndAlso Not customer Is Nothing AndAlso Not unitBOM Is Nothing Then
            displayPrice(lblPrice, ToolTip1)
        ElseIf Not Inhouse AndAlso RoleIsCustomerNet() AndAlso Not unitBOM Is Nothing And txtMultiplier.Text = "" Then
            displayPrice(lblPrice, ToolTip1)
        ElseIf Not Inhouse AndAlso RoleIsCustomerNet() AndAlso Not unitBOM Is Nothing And txtMultiplier.Text <> "" Then
            displayPrice(lblPrice, ToolTip1, txtMultiplier)
        Else
            displayPrice(lblPrice, ToolTip1, txtMultiplier)
        End If

    End Sub

    ''' <summary>
    ''' Turns the GlassThick setting into a thickness in inches: All_38 gives 0.375 and All_12 gives
    ''' 0.5.
    ''' </summary>
    Private Function readCmbOptionGL() As Single
        If GlassThick = UnitGL.All_38 Then
            Return 0.375
        ElseIf GlassThick = UnitGL.All_12 Then
            Return 0.5
        End If
        ' Nothing becomes 0 for a Single, so callers get 0 for any other GlassThick value.
        Return Nothing
    End Function

    ''' <summary>
    ''' Adds a towel bar to Shower for the given panel and location, using the towel bar, PE, PB and
    ''' hole fields on the form.
    ''' </summary>
    Private Sub setTowelBar(p As PanelDims, location As iLoc)
        ' A width or height whose text is exactly "0" skips the towel bar, as does a zero towel
        ' bar value.
        If txtDW.Text = "0" Or txtDH.Text = "0" Then Exit Sub
        If CDbl(txtTB.Text) = 0 Then Exit Sub

        ' Handle index 3 is the only one that sets hingeRight to True.
        Dim hingeRight As Boolean = IIf(cmbHandle.SelectedIndex = 3, True, False)

        ' The TB, PE and PB values are passed as text. Only the hole value is converted first,
        ' through Decm.
        AddTbar_3D(Shower, p, location, txtTB.Text, txtPE.Text, txtPB.Text, Decm(cmbHole.Text), hingeRight)
    End Sub
End Class
