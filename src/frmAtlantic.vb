Partial Public Class frmAtlantic
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtPS As DimensionBox
    Friend WithEvents txtPE As DimensionBox
    Friend WithEvents txtTB As DimensionBox
    Friend WithEvents txtPB As DimensionBox
    Friend WithEvents ckHandleLeft As CheckBox
    Friend WithEvents txtDH As DimensionBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents txtDW As DimensionBox
    Friend WithEvents txtTotal As DimensionBox
    Friend WithEvents txtHelp As TextBox
    Friend WithEvents lblRW As Label
    Friend WithEvents lblLW As Label
    Friend WithEvents cmbGlass As ComboBox
    Friend WithEvents cmbColor As ComboBox
    Friend WithEvents cmbHandle As ComboBox
    Friend WithEvents cmbHole As ComboBox
    Friend WithEvents tPO As TextBox
    Friend WithEvents tBuilder As TextBox
    Friend WithEvents lblIsStock As Label
    Friend WithEvents txtMultiplier As TextBox
    Friend WithEvents lblPrice As Label
    Friend WithEvents lblLev As Label
    Friend WithEvents cmbDoor As ComboBox
    Friend WithEvents ckButtGlaze As CheckBox
    Friend WithEvents cmbDrStrike As ComboBox
    Friend WithEvents cmbAWL As ComboBox
    Friend WithEvents cmbAWR As ComboBox

    ''' <summary>
    ''' Collects three kinds of messages: errors, notices from the parts supply, and warnings.
    ''' Checks never stop early, so one pass can report every problem at once. The text colors are
    ''' set back to black on each pass, so a field turns red only while its problem remains.
    ''' </summary>
    Private Sub liveFeedback()

        'This sub checks: missing panels and empty selections 

        Dim sWarning As String = ""
        Dim sNotice As String = ""
        Dim sError As String = ""
        'Validate color selection 
        If cmbColor.SelectedIndex = -1 Or cmbColor.Text = "" Then
            sError &= "! Select Unit Color" & vbNewLine
        End If
        'Validate glass selection 
        If cmbGlass.SelectedIndex = -1 Or cmbGlass.Text = "" Then
            sError &= "! Select Glass Color" & vbNewLine
        End If
        'Validate Door selection 
        If cmbDoor.SelectedIndex = -1 Or cmbDoor.Text = "" Then
            sError &= "! Select Door Type" & vbNewLine
        End If
        'Validate Door Strike selection 
        If cmbDrStrike.SelectedIndex = -1 Or cmbDrStrike.Text = "" Then
            sError &= "! Select Door Strike" & vbNewLine
        End If
        'Check total dimension to ensure panels and door width equal total
        If dbl(txtTotal.Text) <> LevelOpening(txtDW.Text) Then
            sWarning &= "! Total Opening is NOT equal to Door plus Inline(s)" & vbNewLine
            sWarning &= "   >> Double_click Total Opening to make it equal to Door + Inline(s)" & vbNewLine
            sWarning &= "   >> Add a Panel OR Edit Panel and Double_click Panel Width" & vbNewLine
        End If

        ' Both curb leveler rules are checked on their own, so one order can get both errors.
        If curbLeveler = True Then
            If hasNotchedPanel() Or hasButtressPanel() Or hasReturnPanel() Then
                sError &= "! Curb Leveler is not compatable with Rises or Returns" & vbNewLine
            End If
            If Not AtlCurbOpt = AtlCurbOpts.CurbBase Then
                sError &= "! Curb Leveler for use with Full Curb Base" & vbNewLine
            End If
        End If

        If dbl(txtTotal.Text) <> LevelOpening(txtDW.Text) Then
            sError &= "! Total Opening is NOT equal to Door plus Inline(s)" & vbNewLine
        End If
        'check that total dimensions have been entered
        If dbl(txtTotal.Text) = 0 Then
            sError &= "! Enter Dimension for Total Opening" & vbNewLine
            txtTotal.ForeColor = Color.Red
        Else
            txtTotal.ForeColor = Color.Black
        End If
        'ensure door dimension has been entered 
        If dbl(txtDH.Text) = 0 Then
            sError &= "! Door Height Required" & vbNewLine
            txtDH.ForeColor = Color.Red
        Else
            txtDH.ForeColor = Color.Black
        End If

        'ensure open top is used with door only configurations
        If AtlTopOpt = AtlTopOpts.OpenTop = True And m3dPanel.hasPanels = True And noDoor = False Then
            sError &= "! Open top option is for Door only configurations" & vbNewLine
        End If
        'ensure door width has been entered
        If noDoor = False Then
            If dbl(txtDW.Text) = 0 Then
                sError &= "! Door Width Required" & vbNewLine
                txtDW.ForeColor = Color.Red
            Else
                txtDW.ForeColor = Color.Black
            End If

            'check frame and 36" width
            If (dbl(txtDW.Text) - AtlDoorAdjAngWall()) > 36 And AtlDoorOpt = AtlDoorOpts.Framed Then
                sError &= "! Framed Door 36 Max Width" & vbNewLine
                txtDW.ForeColor = Color.Red
            End If

            If (dbl(txtDW.Text) - AtlDoorAdjAngWall()) > 36 And Not AtlDoorOpt = AtlDoorOpts.Framed Then
                sError &= "! Semi-FL Door 36 Max Width" & vbNewLine
                txtDW.ForeColor = Color.Red
            End If
            'find max height
            Dim maxHgt As Single = Me.getMaxHeight()
            'compare current door height to max height
            If dbl(txtDH.Text) > maxHgt Then
                sError &= "! " & cmbDoor.Text & " " & maxHgt & " Max Height" & vbNewLine
                txtDH.ForeColor = Color.Red
            End If


            'ensure satin etch is not an option for frames 
            If (AtlDoorOpt = AtlDoorOpts.Framed Or AtlDoorOpt = AtlDoorOpts.FramedCP) And optGLColor = "Satin Etched" Then
                sError &= "! Satin Etch glass is not an option for Framed doors" & vbNewLine
            End If

            'ensure low iron is not an option for frames 
            If (AtlDoorOpt = AtlDoorOpts.Framed Or AtlDoorOpt = AtlDoorOpts.FramedCP) And optGLColor = "Low Iron" Then
                sError &= "! Low Iron glass is not an option for Framed doors" & vbNewLine
            End If

        End If

        'ensure that left panels have enough glass
        For i As Integer = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then
                If LeftPanel(i).glassLite IsNot Nothing Then
                    If LeftPanel(i).glassLite.panel IsNot Nothing Then
                        With LeftPanel(i).glassLite.panel

                            sError += GlassCapacityFeedback(.topwidth, .panelheight, .glasscolor, .glassthick)

                            'ensure panel sizes meet the industry 1-1/2" width minimum CR
                            If .PanelWidth < 1.5 Then
                                ' The message shows a panel number starting at 1, while the array
                                ' index starts at 0.
                                sError += "! 1 1/2"" minimum width limit. LeftPanel(" & i + 1 & ") " & Frac(.panelwidth) & vbNewLine

                            End If
                        End With
                        sError += TowelBarValidation(LeftPanel(i))
                    End If
                End If
            End If
        Next

        'ensure that right panels have enough glass
        For i As Integer = 0 To UBound(RightPanel)
            If RightPanel(i) IsNot Nothing Then
                If RightPanel(i).glassLite IsNot Nothing Then
                    If RightPanel(i).glassLite.panel IsNot Nothing Then
                        With RightPanel(i).glassLite.panel
                            sError += GlassCapacityFeedback(.topwidth, .panelheight, .glasscolor, .glassthick)
                            If .PanelWidth < 1.5 Then
                                sError += "! 1 1/2"" minimum width limit. RightPanel(" & i + 1 & ") " & Frac(.panelwidth) & vbNewLine
                            End If
                        End With
                        sError += TowelBarValidation(RightPanel(i))
                    End If
                End If
            End If
        Next

        'recommend filler metal for inline panels from 2.5 to under 3 wide
        For i As Integer = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then
                With LeftPanel(i)
                    If .pName = "Full Panel - Inline" Then
                        If .pWidth >= 2.5 And .pWidth < 3 Then
                            If i < UBound(LeftPanel) AndAlso LeftPanel(i + 1) IsNot Nothing Then
                                If LeftPanel(i + 1).pName = "Full Panel - Return" Or LeftPanel(i + 1).pName = "Notch Panel - Return" Or LeftPanel(i + 1).pName = "Double Notch - Return" Then
                                    If ckButtGlaze.Checked = False Then
                                        sWarning &= "! It is recommended to use Aquarium Corners or to use filler metal for panels under 3""." & vbNewLine
                                    End If
                                Else
                                    sWarning &= "! It is recommended to use filler metal for panels under 3""." & vbNewLine
                                End If
                            Else
                                sWarning &= "! It is recommended to use filler metal for panels under 3""." & vbNewLine
                            End If
                        End If
                    End If
                    ' Half panels are measured by pSeat1 instead of pWidth.
                    If .pName = "Half Panel - Inline" Then
                        If .pSeat1 >= 2.5 And .pSeat1 < 3 Then
                            If i < UBound(LeftPanel) AndAlso LeftPanel(i + 1) IsNot Nothing Then
                                If LeftPanel(i + 1).pName = "Half Panel - Return" Then
                                    If ckButtGlaze.Checked = False Then
                                        sWarning &= "! It is recommended to use Aquarium Corners or to use filler metal for panels under 3""." & vbNewLine
                                    End If
                                Else
                                    sWarning &= "! It is recommended to use filler metal for panels under 3""." & vbNewLine
                                End If
                            Else
                                sWarning &= "! It is recommended to use filler metal for panels under 3""." & vbNewLine
                            End If
                        End If
                    End If
                End With
            End If
        Next

        For i As Integer = 0 To UBound(RightPanel)
            If RightPanel(i) IsNot Nothing Then
                With RightPanel(i)
                    If .pName = "Full Panel - Inline" Then
                        If .pWidth >= 2.5 And .pWidth < 3 Then
                            If i < UBound(RightPanel) AndAlso RightPanel(i + 1) IsNot Nothing Then
                                If RightPanel(i + 1).pName = "Full Panel - Return" Or RightPanel(i + 1).pName = "Notch Panel - Return" Or RightPanel(i + 1).pName = "Double Notch - Return" Then
                                    If ckButtGlaze.Checked = False Then
                                        sWarning &= "! It is recommended to use Aquarium Corners or to use filler metal for panels under 3""." & vbNewLine
                                    End If
                                Else
                                    sWarning &= "! It is recommended to use filler metal for panels under 3""." & vbNewLine
                                End If
                            Else
                                sWarning &= "! It is recommended to use filler metal for panels under 3""." & vbNewLine
                            End If
                        End If
                    End If
                    If .pName = "Half Panel - Inline" Then
                        If .pSeat1 >= 2.5 And .pSeat1 < 3 Then
                            If i < UBound(RightPanel) AndAlso RightPanel(i + 1) IsNot Nothing Then
                                If RightPanel(i + 1).pName = "Half Panel - Return" Then
                                    If ckButtGlaze.Checked = False Then
                                        sWarning &= "! It is recommended to use Aquarium Corners or to use filler metal for panels under 3""." & vbNewLine
                                    End If
                                Else
                                    sWarning &= "! It is recommended to use filler metal for panels under 3""." & vbNewLine
                                End If
                            Else
                                sWarning &= "! It is recommended to use filler metal for panels under 3""." & vbNewLine
                            End If
                        End If
                    End If
                End With
            End If
        Next

        'Validate poly strike is present on adjacent full panels 
        If Not AtlStrikeOpt = AtlStrikeOpts.NoStrike Then
            'check for full height inline at first right panel 
            If Not ckHandleLeft.Checked = True And (RightPanel(0) Is Nothing OrElse (RightPanel(0) IsNot Nothing AndAlso Not m3dPanel.isFullheightInline(RightPanel(0).pAngle, RightPanel(0).ptype))) Then
                sError &= "! Poly Strike requires an adjacent full height inline" & vbNewLine
            End If
            'check for full height inline at first left panel 
            If ckHandleLeft.Checked = True And (LeftPanel(0) Is Nothing OrElse (LeftPanel(0) IsNot Nothing AndAlso Not m3dPanel.isFullheightInline(LeftPanel(0).pAngle, LeftPanel(0).ptype))) Then
                sError &= "! Poly Strike requires an adjacent full height inline" & vbNewLine
            End If

            'Poly strike at top option is not available for framed options
            If (AtlDoorOpt = AtlDoorOpts.Framed Or AtlDoorOpt = AtlDoorOpts.FramedCP) Then
                sError &= "! Poly Strike not an option for Framed doors" & vbNewLine
            End If
            'Poly strike is only at header for Semi-FL C-pull configs
            If AtlDoorOpt = AtlDoorOpts.SemiFL And AtlStrikeOpt = AtlStrikeOpts.PolyStrikeHead Then
                sError &= "! Poly Strike at Header is a Semi-FL C-pull option only" & vbNewLine
            End If

            'Strike at top option is only available for pieces with a door
            If noDoor And dbl(txtDW.Text) = 0 Then
                sError &= "! Poly Strike not an option for panel only without a door opening" & vbNewLine
            End If

            'Validate that selected Poly-strike is available in the selected color
            If AtlStrikeOpt = AtlStrikeOpts.PolyStrikeHead And optHDColor = "Dark Anodized" Then
                sError &= "! Header strike is only available in Silver, Brushed Nickel, & Powder Coated colors" & vbNewLine
            End If
        End If

        'Confirm that Trapped Fill Panel is paired with ripped jamb outage
        If (noDoor = True AndAlso trapped = False AndAlso Not LeftPanel(0) Is Nothing AndAlso dblVOutage(lblRW.Text) <> 0) OrElse (noDoor = True AndAlso trapped = False AndAlso Not RightPanel(0) Is Nothing AndAlso dblVOutage(lblLW.Text) <> 0) Then
            sError &= "! Set the panel only option to Trapped Panel to allow far side outages" & vbNewLine
        End If

        If noDoor = False Then
            sError &= TowelBarValidation(DoorPanel)
        End If

        'Confirm that base outage is set to 'level' for configurations with a door
        If noDoor = False And panelsHaveBaseOrTopOutage() Then
            sError &= "! Set panel base and top outages to 'Level' for configurations with a door" & vbNewLine
        End If

        'Confirm that door width is set to 0 for beauty bar component
        If noDoor = True And Not dbl(txtDW.Text) = 0 And BeautyBar Then
            sError &= "! Set door width to zero for Beauty Bar" & vbNewLine
        End If

        'Confirm beauty bar length is longer than panel height 
        If noDoor = True And BeautyBar = True And dbl(txtDH.Text) > BB_length Then
            sError &= "! Set Beauty Bar Length greater than Panel Height" & vbNewLine
        End If

        'Confirm that door width is set to 0 for trapped panels
        If noDoor = True And Not dbl(txtDW.Text) = 0 And trapped = True Then
            sError &= "! Set door width to zero for Trapped Panels" & vbNewLine
        End If

        'Confirm Buttress threshold isn't selected for Notched Panels
        If AtlBaseOptL = AtlBaseOpts.Thold And hasNotchedPanelL() Then
            sError &= "! Buttress Threshold not for use with for Notched Panels. Change Left Panel Base" & vbNewLine
        End If
        'Confirm Buttress threshold isn't selected for Notched Panels
        If AtlBaseOptR = AtlBaseOpts.Thold And hasNotchedPanelR() Then
            sError &= "! Buttress Threshold not for use with for Notched Panels. Change Right Panel Base" & vbNewLine
        End If

        ' If VILLAGES
        If theVill = True Then
            'Check if the VILLAGES use a ripped jamb
            If hasRip = True Then
                sError &= "! Ripped Jamb outage not part of Villages agreement." & vbNewLine
            End If
            'Check for 29" width 
            If dbl(txtDW.Text) < 28 Or dbl(txtDW.Text) > 30 Then
                sError &= "! Door width is outside of the 29"" Villages agreement" & vbNewLine
            End If
            If Not dbl(txtDW.Text) = 29 And Not txtTotal.Text = txtDW.Text Then
                sError &= "! Door width for full height inline should be 29"" per Villages agreement" & vbNewLine
            End If
            'Ensure that the Villages do not use a Glazed Door KD Panel or KD Door KD Panel build option
            If optGlazedKD = "Glazed Door KD Panel" Or optGlazedKD = "KD Door KD Panel" Then
                sError &= "! " & optGlazedKD & " build option not allowed for Villages" & vbNewLine
            End If
        End If

        'Check that none of the out of plumb walls are angled
        If (lblLW.Text <> "Plumb" And Not AtlAngleWallL = AtlAngleWallOpts.noAngle) Or (lblRW.Text <> "Plumb" And Not AtlAngleWallR = AtlAngleWallOpts.noAngle) Then
            sError &= "Out of Plumb and H-Post Angled Wall options cannot be use together" & vbNewLine
        End If
        'Check that an Angled Wall - Return is not used with Out of Plumb options 
        For i As Integer = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then
                If LeftPanel(i).lastPanelLeft And LeftPanel(i).pName = "Angled Wall - Return" And (lblLW.Text <> "Plumb" Or Not AtlAngleWallL = AtlAngleWallOpts.noAngle) Then
                    sError &= "Angled Wall - Return cannot be used with Out of Plumb options" & vbNewLine
                    cmbAWL.SelectedIndex = 0
                End If
            End If
            If RightPanel(i) IsNot Nothing Then
                If RightPanel(i).lastPanelRight And RightPanel(i).pName = "Angled Wall - Return" And (lblRW.Text <> "Plumb" Or Not AtlAngleWallR = AtlAngleWallOpts.noAngle) Then
                    sError &= "Angled Wall - Return cannot be used with Out of Plumb options" & vbNewLine
                    cmbAWR.SelectedIndex = 0
                End If
            End If
        Next


        ' The limit applies in both directions, so an outage of -1.25 fails. It is checked only
        ' where the door meets the wall directly, that is, when the side has no panel.
        If Not noDoor And LeftPanel(0) Is Nothing And Math.Abs(dblVOutage(lblLW.Text)) > 1 Then
            sError &= "Ripped Jamb outage cannot exceed 1""" & vbNewLine

        End If
        If Not noDoor And RightPanel(0) Is Nothing And Math.Abs(dblVOutage(lblRW.Text)) > 1 Then
            sError &= "Ripped Jamb outage cannot exceed 1""" & vbNewLine
        End If

        sError += validatePanelHeights(txtDH.Text, lblLev.Text, "Level")
        'to ensure glass size compatibility
        checkBomOverSizePatternGlass(sError, unitBOM)


        ' Only in-house orders need a PO and builder information. Text made only of spaces counts
        ' as empty.
        If inhouse = True Then
            If tPO.Text.Trim = "" Then
                sError &= "! PO required" & vbNewLine
            End If
            If tBuilder.Text.Trim = "" Then
                sError &= "! Builder & Lot Information required" & vbNewLine
            End If
        End If

        'Parts check 
        If hasMissingPart Then
            sNotice &= "! BOM has missing part" & vbNewLine
        End If

        If ComingSoon <> "" Then
            sNotice &= "! Part cannot be used : " & ComingSoon & vbNewLine
        End If
        If SupplyIssue <> "" Then
            sNotice &= "! Supply Chain Issue : " & SupplyIssue & vbNewLine & "  Check ETA calculator for recommended alternatives" & vbNewLine
        End If

        'Warn of extended lead time for Powder Coated colors
        If PowderCoat(cmbColor.Text) Then
            sWarning &= "! Powder Coated color option, Extended lead time " & vbNewLine
        End If

        'Panels that are flagged because glass is over lenght of the skid decks, etc. 
        sWarning += SoldAsIs()
        sWarning += glassOversizedForTruck()
        checkBomNegatives(sError, unitBOM)

        ' Cleared first so that a pass with no messages leaves an empty box and no stale tooltip.
        txtHelp.Text = ""
        ToolTip1.SetToolTip(txtHelp, "")
        Dim sWarningText As String

        'For Build Notes - Warning has ##
        'Orange Text for warnings
        If Len(sWarning) > 0 Then
            txtHelp.ForeColor = Color.Orange
            sWarningText = "ATTENTION : " & vbNewLine & sWarning
            txtHelp.Text = sWarningText

            'mouse hover - tooltip
            ToolTip1.SetToolTip(txtHelp, sWarningText)
        End If

        'For Build Notes - Error_C has ##, but not related to compatability 
        'Red Text for errors on build only 
        If Len(sNotice) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERROR_C : " & vbNewLine & sNotice
        End If

        'For errors on Export 
        'Red Text for errors
        If Len(sError) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERRORS : " & vbNewLine & sError
        End If

        lblIsStock.Text = IIf(StockDoor = True, "Stock Door", "Custom Door")

        'Validate price when there is NO BOM or a BOM is not yet generated 
        'error messages 2,3,4, & possible 5 do not let BOM generate but do not notify user on LiveFeedBack 
        If unitBOM Is Nothing OrElse hasErrors(True) Then
            lblPrice.Text = 0

        Else
            'ONLY knows that there is an active BOM- does not represent any of the actual errors listed on the revised mins and maxs 
            'this is populated when the Build button is clicked 
            lblPrice.Text = Math.Round(unitBOM.BomListPrice, 2).ToString("#.00")

        End If

        ' Chooses whether the multiplier box is passed to displayPrice. In-house orders with a
        ' customer and a BOM, and customer-net roles with an empty multiplier, are priced without
        ' it. Every other case passes the multiplier box.
        If inhouse = True AndAlso customer IsNot Nothing AndAlso Not unitBOM Is Nothing Then

            displayPrice(lblPrice, ToolTip1)

        ElseIf (inhouse = False AndAlso RoleIsCustomerNet() = True AndAlso Not unitBOM Is Nothing) And txtMultiplier.Text = "" Then


            displayPrice(lblPrice, ToolTip1)


        ElseIf (inhouse = False AndAlso RoleIsCustomerNet() = True AndAlso Not unitBOM Is Nothing) And txtMultiplier.Text <> "" Then

            displayPrice(lblPrice, ToolTip1, txtMultiplier)

        Else

            displayPrice(lblPrice, ToolTip1, txtMultiplier)

        End If

    End Sub


    ''' <summary>
    ''' The hinge is on the side opposite the handle: a left handle puts the hinge on the right.
    ''' </summary>
    Private Function HingeLocation() As m3dPanel.iLoc
        'Input: ckHandleLeft
        'Output: Relative location of hinge

        Return IIf(ckHandleLeft.Checked = True, m3dPanel.iLoc.iRight, m3dPanel.iLoc.iLeft)

    End Function
    ''' <summary>
    ''' Places the handle on the 3D door. Nothing is drawn for Framed or SemiFL doors, for
    ''' panel-only orders, or when the door width or height box holds "0".
    ''' </summary>
    Private Sub setHandle(ByVal p As m3dPanel.PanelDims, ByVal location As m3dPanel.iLoc)


        If txtDW.Text = "0" Or txtDH.Text = "0" Then Exit Sub
        If AtlDoorOpt = AtlDoorOpts.Framed Or AtlDoorOpt = AtlDoorOpts.SemiFL Then Exit Sub
        If noDoor Then Exit Sub

        ' Only FramedCP sets the coin flag.
        Dim bCoin As Boolean = (AtlDoorOpt = AtlDoorOpts.FramedCP)

        ' The C-pull flag is set only for the standard strike.
        Dim bCPull As Boolean = (AtlStrikeOpt = AtlStrikeOpts.Standard)

        Dim bHole As Boolean = ((cmbHandle.SelectedIndex = 1) Or (cmbHandle.SelectedIndex = 7))

        ' CSng throws on text that cannot be read as a number, so the handle position boxes must
        ' hold numbers when this runs.
        m3dPanel.AddAtlanticHandle_3D(m3dPanel.Shower, p _
            , CType(location, mShowerUnit.PanelEdges), CSng(txtPS.Text), CSng(txtPE.Text), CSng(txtPB.Text), CSng(txtTB.Text), Decm(cmbHole.Text), bHole, bCoin, bCPull)


    End Sub

End Class
