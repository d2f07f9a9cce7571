' Checks the shower unit being edited against dimension, color, hardware, weight and size rules,
' reports the results on the form, and places pivots or hinges on the door and its neighbouring
' panel. liveFeedback collects notes in two strings: one for the tooltip on txtHelp, one for the
' error text in txtHelp. It then sets the price label from unitBOM, showing 0 when there is no BOM
' or hasErrors(True) reports errors. setPivots and setHinges loop over Shower.Door and take the
' side from HingeLocation, which reads ckHandleLeft. The per-panel overloads hand the actual
' placement to m3dPanel.AddPivot_3D and m3dPanel.AddHinge_3D.
Imports QE_Creator.m3dPanel
Imports PdfSharp.Drawing

Partial Public Class frmHeavy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds two strings. s holds notes shown only in the tooltip on txtHelp, and x holds errors
    ''' written into txtHelp itself. The checks also recolor the dimension text boxes. Most checks
    ''' are independent, so one unit can collect many lines, and the same line more than once.
    ''' </summary>
    Private Sub liveFeedback()
        Dim s As String = ""
        ' The comparison is exact, so any difference adds the note. For example, a total of 60
        ' against a door-plus-inline sum of 59.9375 trips it.
        If dbl(txtTotal.Text) <> LevelOpening() Then
            s &= "! Total Opening is NOT equal to Door plus Inline(s)" & vbNewLine
            s &= "   >> Double_click Total Opening to make it equal to Door + Inline(s)" & vbNewLine
            s &= "   >> Add a Panel OR Edit Panel and Double_click Panel Width" & vbNewLine
        End If
        If hasMissingPart Then
            s &= "! BOM has missing part" & vbNewLine
        End If

        ' The opening mismatch goes into both strings, so it appears in the tooltip with its hints
        ' and in the error text without them.
        Dim x As String = ""
        If (dbl(txtTotal.Text) <> LevelOpening()) Then
            x &= "! Total Opening is NOT equal to Door plus Inline(s)" & vbNewLine
        End If
        If cmbHingePivot.SelectedIndex = 1 Then
            ' The panel tested is the one on the hinge side. With the handle not on the left the
            ' hinges go left, so LeftPanel(0) is checked, and the reverse is true as well,
            ' matching HingeLocation.
            If (dbl(txtDH.Text) <> dbl(txtUH.Text)) And ((ckHandleLeft.Checked = False And LeftPanel(0) IsNot Nothing) Or (ckHandleLeft.Checked = True And RightPanel(0) IsNot Nothing)) Then
                x &= "! Pivots require Unit Height same as Door Height if to Header or Soffit" & vbNewLine
            End If
            ' This tests the same hinge-side panel as the check above; only the order of the two
            ' terms differs.
            If (cmbOptionTop.SelectedIndex = 1 Or cmbOptionTop.SelectedIndex = 2) And ((ckHandleLeft.Checked = True And RightPanel(0) IsNot Nothing) Or (ckHandleLeft.Checked = False And LeftPanel(0) IsNot Nothing)) Then
                x &= "! Pivots require Unit to Header, Soffit or Wall" & vbNewLine
            End If
        End If
        ' Each required dimension that reads as 0 through dbl adds a message and turns its box
        ' red, and any other value turns the box back to black.
        If dbl(txtTotal.Text) = 0 Then
            x &= "! Enter Dimension for Total Opening" & vbNewLine
            txtTotal.ForeColor = Color.Red
        Else
            txtTotal.ForeColor = Color.Black
        End If

        If dbl(txtDW.Text) = 0 Then
            x &= "! Door Width Required" & vbNewLine
            txtDW.ForeColor = Color.Red
        Else
            txtDW.ForeColor = Color.Black
        End If

        If dbl(txtDH.Text) = 0 Then
            x &= "! Door Height Required" & vbNewLine
            txtDH.ForeColor = Color.Red
        Else
            txtDH.ForeColor = Color.Black
        End If

        If dbl(txtUH.Text) = 0 Then
            x &= "! Unit Height Required" & vbNewLine
            txtUH.ForeColor = Color.Red
        Else
            txtUH.ForeColor = Color.Black
        End If

        ' This runs after the required check and leaves its red on an empty unit height.
        If dbl(txtUH.Text) < dbl(txtDH.Text) Then
            ' With a unit height of 0 and a door height of 80, this branch is taken because 0 <
            ' 80, so the message is added beside "Unit Height Required".
            x &= "! Unit Height cannot be less than Door Height" & vbNewLine
            txtUH.ForeColor = Color.Red
        ElseIf dbl(txtUH.Text) <> 0 Then
            txtUH.ForeColor = Color.Black
        End If

        ' A nonzero GlassThick combined with bottom install index 1 is the combination rejected
        ' here.
        If GlassThick <> 0 And cmbPanelInstallB.SelectedIndex = 1 Then
            x &= "! Low Channel Not available for 1/2"" panels" & vbNewLine
        End If

        If dbl(txtDW.Text) > 0 Then
            ' The door width left after the towel bar and txtPE must be at least 1 plus Decm of
            ' the hole text. For example, DW 30, TB 24 and PE 4 leave 2, and if Decm gives 1.5 the
            ' required 2.5 is not met, so the message is added.
            If dbl(txtDW.Text) - dbl(txtTB.Text) - dbl(txtPE.Text) < 1 + Decm(cmbHole.Text) Then
                x &= "! Towel Bar too wide for door panel" & vbNewLine
            End If
        End If

        ' InStr does a substring search, so the color passes if its text occurs anywhere inside
        ' hingeColors, not only as a whole entry.
        If InStr(hingeColors, cmbColor.Text) = 0 Then
            x &= "! Hinge Not available in this color" & vbNewLine
        End If
        If HasGlassNotAvailableInHalfInch() Then
            x &= "! 1/2"" glass Not available in this color" & vbNewLine
        End If

        ' For colors PN and MB, each connection side and each listed option adds its own line. A
        ' Low channel at both bottom and wall therefore gives two identical messages.
        If translateHdColor(optHDColor) = m3dPanel.pHdColor.PN Or translateHdColor(optHDColor) = m3dPanel.pHdColor.MB Then
            If atBtm = PanelStyles.Low Then
                x &= "! Low Channel Not available in this color" & vbNewLine
            End If
            If atBtm = PanelStyles.Hi Then
                x &= "! Hi Channel Not available in this color" & vbNewLine
            End If
            If atBtm = PanelStyles.Clip Then
                x &= "! Clips Not available in this color" & vbNewLine
            End If

            If atWall = PanelStyles.Low Then
                x &= "! Low Channel Not available in this color" & vbNewLine
            End If
            If atWall = PanelStyles.Hi Then
                x &= "! Hi Channel Not available in this color" & vbNewLine
            End If
            If atWall = PanelStyles.Clip Then
                x &= "! Clips Not available in this color" & vbNewLine
            End If

            If atTop = PanelStyles.Low Then
                x &= "! Low Channel Not available in this color" & vbNewLine
            End If
            If atTop = PanelStyles.Hi Then
                x &= "! Hi Channel Not available in this color" & vbNewLine
            End If
            If atTop = PanelStyles.Clip Then
                x &= "! Clips Not available in this color" & vbNewLine
            End If
            If atTop = PanelStyles.Sleeve Then
                x &= "! Sleeve-Over Not available in this color" & vbNewLine
            End If
            If atTop = PanelStyles.Header Then
                x &= "! Header Not available in this color" & vbNewLine
            End If

            If optHandle <> 0 Then
                x &= "! Handle Not available in this color" & vbNewLine
            End If
            If optDoorDam = "Include Dam" Then
                x &= "! Door Dam Not available in this color" & vbNewLine
            End If
            If DrType = DrTypes.Pivot Then
                x &= "! Pivots Not available in this color" & vbNewLine
            End If
            If optGTW = GTWFabOptions.V Then
                x &= "! Offset GTW Not available in this color" & vbNewLine
            End If
            If optGTW = GTWFabOptions.O Then
                x &= "! Heavy Duty Offset GTW Not available in this color" & vbNewLine
            End If
            If optCompressClip Then
                x &= "! Clips w/set screws Not available in this color" & vbNewLine
            End If

            ' Each count above zero means at least one fitting of that kind is in the unit, so a
            ' single fitting is enough to raise the message.
            If countSO135clips() > 0 Then
                x &= "! Sleeve Over 135 deg Not available in this color" & vbNewLine
            End If
            If countSOADJclips() > 0 Then
                x &= "! Sleeve Over ADJ Not available in this color" & vbNewLine
            End If
            If countSOclipsL() > 0 Or countSOclipsR() > 0 Then
                x &= "! Sleeve Over Wall Mount Not available in this color" & vbNewLine
            End If

            If countGTG135clamps() > 0 Then
                x &= "! GTG 135 deg Clamps Not available in this color" & vbNewLine
            End If
            If countGTG90clamps() > 0 Then
                x &= "! GTG 90 deg Clamps Not available in this color" & vbNewLine
            End If
            If countGTG180clamps() > 0 Then
                x &= "! GTG 180 deg Clamps Not available in this color" & vbNewLine
            End If
            If countGTG180_hinge() > 0 Then
                x &= "! GTG 180 deg Hinges Not available in this color" & vbNewLine
            End If
            If countGTG135_hinge() > 0 Then
                x &= "! GTG 135 deg Hinges Not available in this color" & vbNewLine
            End If
            If countGTG90_hinge() > 0 Then
                x &= "! GTG 90 deg Hinges Not available in this color" & vbNewLine
            End If
            If countGTGADJ_hinge() > 0 Then
                x &= "! GTG ADJ Hinges Not available in this color" & vbNewLine
            End If
            ' When the unit has a GTG hinge and HngAdj is set, this can repeat the ADJ line that
            ' the countGTGADJ_hinge check may already have added.
            If hasGTGhinge() AndAlso HngAdj Then
                x &= "! GTG ADJ Hinges Not available in this color" & vbNewLine
            End If
        End If

        ' And binds tighter than Or here. The message needs a GTG hinge and top option 1 or 2,
        ' plus any one of three things: the wall style is not Clamp, optGTW is neither O nor O2,
        ' or the GL option is "3/8 Unit". For example, Clamp with O and a 1/2 unit adds nothing.
        ' Because And does not short-circuit, hasGTGhinge runs twice.
        If hasGTGhinge() And (cmbOptionTop.SelectedIndex = 1 Or cmbOptionTop.SelectedIndex = 2) And (hasGTGhinge() And (atWall <> PanelStyles.Clamp Or optGTW <> GTWFabOptions.O And optGTW <> GTWFabOptions.O2 Or (cmbOptionGL.Text = "3/8 Unit"))) Then x &= "! Hinging off a panel requires the unit to be to Header or to Soffit " & vbNewLine & "OR 1/2 panels with Heavy Duty wall Clamps" & vbNewLine
        If countGTWclips() > 0 Then
            If translateHdColor(optHDColor) = m3dPanel.pHdColor.PN Then 'panel nickel
                x &= "! Panel Clips available in this color" & vbNewLine
            End If
        End If

        ' This adds the dam message for ORB. For PN and MB the dam message comes from the color
        ' block above.
        If optDoorDam = "Include Dam" Then
            If translateHdColor(optHDColor) = m3dPanel.pHdColor.ORB Then
                x &= "! Door Dam Not available in this color" & vbNewLine
            End If
        End If
        If hasGTGhinge() Then
            If HngFace = HingeFaces.Beveled Then
                x &= "! GTG hinges not availalbe in Beveled Style" & vbNewLine
            End If
        End If
        If hasGTGhinge() Then
            If HngModel <> HingeModels.Lincoln AndAlso HngModel <> HingeModels.Washington Then
                x &= "! GTG hinges not availalbe in this Model Series" & vbNewLine
            End If
        End If
        ' A GTG hinge at an angle that adjGTG_hinge flags is an error only while HngAdj is off;
        ' turning on ADJ clears this message.
        If (hasGTGhinge()) Then
            If adjGTG_hinge() Then
                If Not HngAdj Then
                    x &= "! GTG hinge not at a standard angle. Select ADJ option" & vbNewLine
                End If
            End If
        End If
        If hasGTGClampAdj() Then
            x &= "! GTG Clamp not at a standard angle. Remove clamp or change angle" & vbNewLine
        End If

        ' Beveled hinges rule out offset clamps at the wall only when at least one GTW clamp is
        ' counted at the wall and optGTW is V or O.
        If optGTW = GTWFabOptions.V Then
            If countGTWclampsAtWall() > 0 Then
                If HngFace = HingeFaces.Beveled Then
                    x &= "! Offset GTW clamps not availalbe in Beveled Style" & vbNewLine
                End If
            End If
        End If
        If optGTW = GTWFabOptions.O Then
            If countGTWclampsAtWall() > 0 Then
                If HngFace = HingeFaces.Beveled Then
                    x &= "! Heavy Duty Offset GTW clamps not availalbe in Beveled Style" & vbNewLine
                End If
            End If
        End If

        ' Panels that have neither a wall nor a top connection style are reported as unsupported.
        If atWall = PanelStyles.none AndAlso atTop = PanelStyles.none AndAlso hasPanels() Then x &= "! Insufficient panel support. Include a connection method for the wall or top" & vbNewLine

        ' Without a top connection, any GTG return needs a GTG connection. The first And evaluates
        ' both of its sides before AndAlso applies.
        If atTop = PanelStyles.none And hasGTGReturn() AndAlso hasGTGConnection() = False Then x &= "! Insufficient panel support. Include a connection method for glass-to-glass intersections" & vbNewLine
        If PivotGTW() Then
            If HngType = HingeTypes.DeluxeHinge Then
                If HngFace = HingeFaces.Squared Then
                    x &= "! Glass to wall Standard pivots only availabe in Beveled" & vbNewLine
                End If
            End If
        End If
        If PivotGTW() Then
            If HngModel = HingeModels.Prima Then
                x &= "! Glass to wall pivots not availabe in Prima Series" & vbNewLine
            End If
        End If
        ' The door limits depend on hardware and hinge count. Standard hardware allows 80 lb on 2
        ' hinges or 120 lb on 3, and heavy duty allows 110 or 165. A 90 lb door on 2 Standard
        ' hinges reports the limit, while checking ck3Hinge raises the limit to 120 and clears the
        ' message.
        If DrType = DrTypes.Hinge Then
            If DoorPanel IsNot Nothing Then
                If DoorPanel.glassLite IsNot Nothing Then
                    ' The panel is converted to cDrawHingeDoor without a check, so when DrType is
                    ' Hinge the door lite must hold a hinge door or the conversion throws.
                    Dim c As cDrawHingeDoor = DoorPanel.glassLite.panel
                    If c IsNot Nothing Then
                        If HngType = HingeTypes.DeluxeHinge Then
                            If c.glassWeight > 80 AndAlso ck3Hinge.Checked = False Then
                                x &= "! 80 lb weight limit reached for 2 Standard hinges. Try the 3 hinge option" & vbNewLine
                            ElseIf c.glassWeight > 120 AndAlso ck3Hinge.Checked Then
                                x &= "! 120 lb weight limit reached for 3 Standard hinges." & vbNewLine
                            End If
                            If c.PanelWidth > 28 Then
                                x &= "! 28"" max width limit reached for Standard hardware." & vbNewLine
                            End If
                        ElseIf HngType = HingeTypes.HeavyDutyHinge Then
                            If c.glassWeight > 110 AndAlso ck3Hinge.Checked = False Then
                                x &= "! 110 lb weight limit reached for 2 heavy duty hinges. Try the 3 hinge option" & vbNewLine
                            ElseIf c.glassWeight > 165 AndAlso ck3Hinge.Checked Then
                                x &= "! 165 lb weight limit reached for 3 heavy duty hinges." & vbNewLine
                            End If
                            If c.PanelWidth > 36 Then
                                x &= "! 33"" max width limit reached for heavy duty hardware." & vbNewLine
                            End If
                        End If
                        ' Rain glass is capped at 84 and all other glass at 126. A Rain panel of
                        ' 100 reports 84. A non-Rain panel of 100 passes. A Rain panel of 130
                        ' takes the first branch.
                        If c.PanelHeight > 84 And c.GlassColor = "Rain" Then
                            x &= "! Glass height exceeded for " & c.GlassColor & " glass. Max Height = " & 84 & vbNewLine
                        ElseIf c.PanelHeight > 126 Then
                            x &= "! Glass height exceeded for " & c.GlassColor & " glass. Max Height = " & 126 & vbNewLine
                        End If
                    End If
                End If
            End If
        ElseIf DrType = DrTypes.Pivot Then
            ' Pivot doors have a single set of limits of 100 lb and 31" wide, with no hinge-count
            ' option.
            If DoorPanel IsNot Nothing Then
                If DoorPanel.glassLite IsNot Nothing Then
                    ' Same rule as the hinge branch: with DrType set to Pivot the door lite must
                    ' hold a cDrawPivotDoor.
                    Dim c As cDrawPivotDoor = DoorPanel.glassLite.panel
                    If c IsNot Nothing Then
                        If c.glassWeight > 100 Then
                            x &= "! 100 lb weight limit reached for pivot hardware." & vbNewLine
                        End If
                        If c.PanelWidth > 31 Then
                            x &= "! 31"" max width limit reached for pivot hardware." & vbNewLine
                        End If
                        If c.PanelHeight > 84 And c.GlassColor = "Rain" Then
                            x &= "! Glass height exceeded for " & c.GlassColor & " glass. Max Height = " & 84 & vbNewLine
                        ElseIf c.PanelHeight > 126 Then
                            x &= "! Glass height exceeded for " & c.GlassColor & " glass. Max Height = " & 126 & vbNewLine
                        End If
                    End If
                End If
            End If
        End If

        ' Every slot of LeftPanel is scanned and empty slots are skipped. Once a glass lite
        ' exists, its panel is read without a null check, so it must be set.
        For j As Integer = 0 To UBound(LeftPanel)
            If LeftPanel(j) IsNot Nothing Then
                If LeftPanel(j).glassLite IsNot Nothing Then
                    If LeftPanel(j).glassLite.panel.topwidth > 72 Then
                        x += "! Glass width exceeded for " & LeftPanel(j).glassLite.panel.glasscolor & " glass. Max Width = " & 72 & vbNewLine
                    End If
                    If LeftPanel(j).glassLite.panel.panelheight > 84 And LeftPanel(j).glassLite.panel.glasscolor = "Rain" Then
                        x += "! Glass height exceeded for " & LeftPanel(j).glassLite.panel.glasscolor & " glass. Max Height = " & 84 & vbNewLine
                    ElseIf LeftPanel(j).glassLite.panel.panelheight > 126 Then
                        x += "! Glass height exceeded for " & LeftPanel(j).glassLite.panel.glasscolor & " glass. Max Height = " & 126 & vbNewLine
                    End If
                End If
            End If
        Next

        ' This repeats the left-side width and height limits for every panel right of the door.
        For j As Integer = 0 To UBound(RightPanel)
            If RightPanel(j) IsNot Nothing Then
                If RightPanel(j).glassLite IsNot Nothing Then
                    If RightPanel(j).glassLite.panel.topwidth > 72 Then
                        x += "! Glass width exceeded for " & RightPanel(j).glassLite.panel.glasscolor & " glass. Max Width = " & 72 & vbNewLine
                    End If
                    If RightPanel(j).glassLite.panel.panelheight > 84 And RightPanel(j).glassLite.panel.glasscolor = "Rain" Then
                        x += "! Glass height exceeded for " & RightPanel(j).glassLite.panel.glasscolor & " glass. Max Height = " & 84 & vbNewLine
                    ElseIf RightPanel(j).glassLite.panel.panelheight > 126 Then
                        x += "! Glass height exceeded for " & RightPanel(j).glassLite.panel.glasscolor & " glass. Max Height = " & 126 & vbNewLine
                    End If
                End If
            End If
        Next

        ' PO and builder text are required only when inhouse is set.
        If inhouse Then
            If tPO.Text = "" Then x &= "! PO required" & vbNewLine
            If tBuilder.Text = "" Then x &= "! Builder & Lot Information required" & vbNewLine
        End If

        ' The notes in s never show as text; they appear only as the txtHelp tooltip under an
        ' "ATTENTION" heading, and the tooltip is cleared when s is empty.
        If Len(s) > 0 Then
            Dim msg As String
            msg = "ATTENTION : " & vbNewLine & s
            ToolTip1.SetToolTip(txtHelp, msg)
        Else
            ToolTip1.SetToolTip(txtHelp, "")
        End If

        If Len(x) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERRORS : " & vbNewLine & x
        Else
            txtHelp.Text = ""
        End If

        ' The net price is the list price times customer(10), rounded to 2 places. For example, a
        ' list price of 1000 with a customer value of 0.45 gives 450.00.
        If customer IsNot Nothing AndAlso unitBOM IsNot Nothing Then
            ToolTip1.SetToolTip(lblPrice, "Net Price : " & Math.Round((dbl(unitBOM.ListPrice) * dbl(customer(10))), 2).ToString("#.00"))
        Else
            ToolTip1.SetToolTip(lblPrice, "List Price : ")
        End If

        lblIsStock.Text = IIf(StockDoor, "Stock Door", "Custom Door")
        ' OrElse means hasErrors(True) is called only when a BOM exists. Any reported error keeps
        ' the label at 0 instead of showing the list price.
        If unitBOM Is Nothing OrElse hasErrors(True) Then
            lblPrice.Text = 0
            Exit Sub
        Else
            lblPrice.Text = Math.Round(unitBOM.ListPrice, 2).ToString("#.00")
        End If

    End Sub

    ''' <summary>
    ''' The hinges go on the side opposite the handle, so a left handle gives iRight. Only iLeft or
    ''' iRight is ever returned.
    ''' </summary>
    Private Function HingeLocation() As iLoc
        Return IIf(ckHandleLeft.Checked, iLoc.iRight, iLoc.iLeft)
    End Function

    ''' <summary>
    ''' The guard compares the text with the literal "0", so other texts that dbl reads as zero
    ''' still pass on. Since HingeLocation returns one of two values, exactly one of the two calls
    ''' runs for each door.
    ''' </summary>
    Private Sub setPivots()
        If txtDW.Text = "0" Or txtDH.Text = "0" Then Exit Sub

        For i As Integer = 0 To UBound(Shower.Door)
            If (HingeLocation() = m3dPanel.iLoc.iLeft) Then
                setPivots(Shower.Door(i), m3dPanel.iLoc.iLeft)
            End If

            If (HingeLocation() = m3dPanel.iLoc.iRight) Then
                setPivots(Shower.Door(i), m3dPanel.iLoc.iRight)
            End If
            Shower.Door(i).mHingeLocation = HingeLocation()
        Next
    End Sub

    ''' <summary>
    ''' The offset w is 1.75 when lblFab reads "E" and 2.1875 otherwise, and it is passed together
    ''' with that fab text. Pivots go on the bottom and top edges of door panels only. CType
    ''' converts by numeric value, so the iLoc side must share its value with the matching
    ''' PanelEdges member.
    ''' </summary>
    Private Sub setPivots(ByRef p As PanelDims, ByVal location As iLoc)
        Dim stype As String = lblFab.Text
        Dim w As Single = IIf(stype = "E", 1.75, 2.1875)
        If noDoor Or HngType = HingeTypes.None Then Exit Sub

        If isDoorPanel(p.pType) Then
            m3dPanel.AddPivot_3D(Shower, p, CType(location, PanelEdges), PanelEdges.BtmEdge, w, stype)
            m3dPanel.AddPivot_3D(Shower, p, CType(location, PanelEdges), PanelEdges.TopEdge, w, stype)
        End If

    End Sub

    ''' <summary>
    ''' The door hinges come first, then the first panel on the hinge side gets hinges on its edge
    ''' facing the door.
    ''' </summary>
    Private Sub setHinges()
        If txtDW.Text = "0" Or txtDH.Text = "0" Then Exit Sub

        For i As Integer = 0 To UBound(Shower.Door)
            If (HingeLocation() = m3dPanel.iLoc.iLeft) Then
                setHinges(Shower.Door(i), m3dPanel.iLoc.iLeft)
            End If

            If (HingeLocation() = m3dPanel.iLoc.iRight) Then
                setHinges(Shower.Door(i), m3dPanel.iLoc.iRight)
            End If
            Shower.Door(i).mHingeLocation = HingeLocation()
        Next


        ' And evaluates both sides, so UBound runs on LeftOfDoor even when the hinges are on the
        ' right; LeftOfDoor must therefore be an array, not Nothing. A non-empty LeftOfDoor also
        ' requires LeftPanel(0) to exist, because its hinges are copied there before
        ' SetGlassObject rebuilds it.
        If (HingeLocation() = m3dPanel.iLoc.iLeft) And UBound(Shower.LeftOfDoor) > -1 Then
            setHinges(Shower.LeftOfDoor(0), m3dPanel.iLoc.iRight)
            LeftPanel(0).mHinges = Shower.LeftOfDoor(0).mHinges ' panel left of door
            Shower.LeftOfDoor(0).mHingeLocation = m3dPanel.iLoc.iRight
            SetGlassObject(LeftPanel(0))
        End If

        ' This mirrors the left case: RightOfDoor(0) is hinged on its left edge and its hinges are
        ' copied into RightPanel(0).
        If (HingeLocation() = m3dPanel.iLoc.iRight) And UBound(Shower.RightOfDoor) > -1 Then
            setHinges(Shower.RightOfDoor(0), m3dPanel.iLoc.iLeft)
            RightPanel(0).mHinges = Shower.RightOfDoor(0).mHinges
            Shower.RightOfDoor(0).mHingeLocation = m3dPanel.iLoc.iLeft
            SetGlassObject(RightPanel(0))
        End If

    End Sub


    ''' <summary>
    ''' The same hinge positions go on door panels and the neighbouring panel. Only the top hinge
    ''' offset differs between them.
    ''' </summary>
    Private Sub setHinges(ByRef p As PanelDims, ByVal location As iLoc)
        Dim fab As String = lblFab.Text
        ' No hinges are added without a door or a hinge type.
        If noDoor Or HngType = HingeTypes.None Then Exit Sub

        ' A 3rd hinge of 0 sits at half the door glass height.
        Dim middle As Double = 0
        ' IIf evaluates both branches, so DoorPanel.glassLite.panel is read whenever there are 3
        ' hinges, even if txt3rd is set. For example, a glass height of 77.5 sends 38.75 to
        ' RoundUp16.
        If HngCount = 3 Then middle = IIf(dbl(txt3rd.Text) = 0, RoundUp16(DoorPanel.glassLite.panel.panelheight / 2), dbl(txt3rd.Text))

        ' Whether the panel counts as a door is decided by its pType, not by which array it came
        ' from.
        If isDoorPanel(p.pType) Then
            m3dPanel.AddHinge_3D(Shower, p, location, PanelEdges.BtmEdge, HngEdgeBtm, fab)
            If HngCount = 3 Then m3dPanel.AddHinge_3D(Shower, p, location, PanelEdges.BtmEdge, middle, fab)
            m3dPanel.AddHinge_3D(Shower, p, location, PanelEdges.TopEdge, HngEdgeTop, fab)
        Else
            ' On the panel beside the door the top hinge is measured from the unit top, so the
            ' difference between unit and door height is added.
            m3dPanel.AddHinge_3D(Shower, p, location, PanelEdges.BtmEdge, HngEdgeBtm, fab)
            If HngCount = 3 Then m3dPanel.AddHinge_3D(Shower, p, location, PanelEdges.BtmEdge, middle, fab)
            ' For example, with a unit height of 80, a door height of 76 and HngEdgeTop of 7, the
            ' top hinge on the panel sits 11 below the panel top, level with the door's top hinge.
            m3dPanel.AddHinge_3D(Shower, p, location, PanelEdges.TopEdge, DoorPanel.uHeight - DoorPanel.DoorHeight + HngEdgeTop, fab)
        End If
    End Sub

End Class
