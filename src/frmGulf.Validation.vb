' Manages panel editing and live validation for the frmGulf door-and-panel layout. A left click on
' a panel label opens frmGulfAddPanel with the current dimensions, and a saved edit is written
' back into the mPacific.LeftPanel or mPacific.RightPanel array. A right click stores the label in
' PanelDelete, so the popup menu's delete and hardware commands know which panel to act on. Wall
' and level labels route their values through frmOutage, and a level change shifts panel heights
' on one side of the door. liveFeedback collects attention and error messages into txtHelp and
' refreshes the price, and the handlers call Display afterwards to redraw.
Partial Class frmGulf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the label that was last right-clicked. It is set before the popup opens and is read by
    ''' both menu handlers, which rely on it already being set.
    ''' </summary>
    Dim PanelDelete As System.Windows.Forms.Label
    ''' <summary>
    ''' Caches the answer to the level-reference question. "Yes" adjusts the right-side panels, "No"
    ''' adjusts the door height and the left-side panels, and any other value makes Level_Change ask
    ''' again.
    ''' </summary>
    Private aq As String

    ''' <summary>
    ''' Each label Tag encodes a side and a position: the first character is "L" or "R" and the last
    ''' is a 1-based digit. For example, tag "L2" gives x = "L" and pidx = 1, which selects
    ''' LeftPanel(1).
    ''' </summary>
    Private Sub labels_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblR3.MouseDown, lblR2.MouseDown, lblR1.MouseDown, lblL3.MouseDown, lblL2.MouseDown, lblL1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then 'RIGHT CLICK
            PanelDelete = sender
            ' Opens the popup at the click point, measured relative to the clicked label.
            Popup.Show(CType(sender, Control), CType(e.Location, Point))
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
            ''PANEL PROPERTIES
            Dim x As String = _Left(sender.Tag, 1)
            ' Converts the 1-based tag digit to a zero-based array index.
            Dim pidx As Integer = dbl(_Right(sender.Tag, 1)) - 1
            If x = "L" Then
                frmGulfAddPanel.thisPanel = mPacific.LeftPanel(pidx)
                frmGulfAddPanel.thisLocation = iLoc.iLeft
            ElseIf x = "R" Then
                frmGulfAddPanel.thisPanel = mPacific.RightPanel(pidx)
                frmGulfAddPanel.thisLocation = iLoc.iRight
            End If
            ' The editor always receives a fixed 0.375 thickness, and both thisDoorH and thisUnitH
            ' are filled from txtDH.
            frmGulfAddPanel.thisThick = 0.375
            frmGulfAddPanel.thisIndex = pidx
            frmGulfAddPanel.thisTotal = txtTotal.Text
            frmGulfAddPanel.thisDoorW = txtDW.Text
            frmGulfAddPanel.thisDoorH = txtDH.Text
            frmGulfAddPanel.thisUnitH = txtDH.Text
            frmGulfAddPanel.thisGlass = cmbGlass.SelectedItem
            frmGulfAddPanel.editMode = True
            ' The dialog is modal, so the write-back below runs only after it closes.
            frmGulfAddPanel.ShowDialog()

            ' The panel is replaced only when the editor reports saved; a cancelled edit leaves
            ' the array untouched.
            If frmGulfAddPanel.saved Then
                If x = "L" Then
                    mPacific.LeftPanel(pidx) = frmGulfAddPanel.thisPanel
                End If
                If x = "R" Then
                    mPacific.RightPanel(pidx) = frmGulfAddPanel.thisPanel
                End If
            End If
            ' Disposing the default form instance means the next access creates a fresh form, so
            ' no state from this edit carries over.
            frmGulfAddPanel.Dispose()

            ' Display redraws whether or not anything was saved.
            Display()
        End If
    End Sub



    ''' <summary>
    ''' Clears the selected panel and every later index on the same side, because later panels
    ''' depend on it. For example, "L2" sets LeftPanel(1) through the last element to Nothing.
    ''' Display runs even when the user answers No.
    ''' </summary>
    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        If MsgBox("Are you sure you want to delete " & PanelDelete.Text & "?" & vbCrLf & "This will delete this and any panels after this one!", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim edge As String = mGlobal._Left(PanelDelete.Tag, 1)
            Dim pidx As Integer = dbl(mGlobal._Right(PanelDelete.Tag, 1)) - 1
            ' The loop runs from the selected index to the array's upper bound, so the chosen
            ' panel is the first one cleared.
            For x As Integer = pidx To UBound(mPacific.LeftPanel)
                If edge = "L" Then
                    mPacific.LeftPanel(x) = Nothing
                End If
                If edge = "R" Then
                    mPacific.RightPanel(x) = Nothing
                End If
            Next


        End If
        Display()

    End Sub


    ''' <summary>
    ''' Uses the same tag decoding as delete, so PanelDelete must hold the right-clicked label. The
    ''' panel goes to frmAtlHardware and is written back only if saved.
    ''' </summary>
    Private Sub mnuAddHardware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddHardware.Click
        Dim edge As String = mGlobal._Left(PanelDelete.Tag, 1)
        Dim pidx As Integer = dbl(mGlobal._Right(PanelDelete.Tag, 1)) - 1


        If edge = "L" Then
            frmAtlHardware.thisPanel = mPacific.LeftPanel(pidx)
            frmAtlHardware.thisLocation = iLoc.iLeft
        ElseIf edge = "R" Then
            frmAtlHardware.thisPanel = mPacific.RightPanel(pidx)
            frmAtlHardware.thisLocation = iLoc.iRight
        End If

        frmAtlHardware.thisIndex = pidx
        frmAtlHardware.ShowDialog()

        If frmAtlHardware.saved Then
            If edge = "L" Then
                mPacific.LeftPanel(pidx) = frmAtlHardware.thisPanel
            End If
            If edge = "R" Then
                mPacific.RightPanel(pidx) = frmAtlHardware.thisPanel
            End If
        End If
        frmAtlHardware.Dispose()

        Display()
        ' liveFeedback is rerun here so that hardware-related warnings, such as back-to-back
        ' pulls, reflect the change at once.
        liveFeedback()
    End Sub

    ''' <summary>
    ''' For wall labels, the first Tag character gives the side and the last gives the orientation
    ''' flag passed to frmOutage. The label text round-trips through frmOutage.val, so the label
    ''' itself holds the outage value that liveFeedback later reads through dblVOutage.
    ''' </summary>
    Private Sub Plumb_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRW.MouseDown, lblLW.MouseDown
        Dim LR As String = _Left(CType(sender, Label).Tag, 1)
        Dim HV As String = _Right(CType(sender, Label).Tag, 1)
        frmOutage.HV = HV
        frmOutage.LR = LR
        frmOutage.val = sender.text
        frmOutage.ShowDialog()
        sender.text = frmOutage.val
        frmOutage.Dispose()
        Display()
    End Sub

    Private Sub Level_Change(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLev.Click
        Dim HV As String
        Dim LR As String
        ' The level is read before and after the dialog, and only the difference is applied. For
        ' example, if levVal goes from 0 to 0.25, d2 - d = 0.25. With aq "Yes", every right
        ' panel's heights grow by 0.25; with "No", the door height and the left panel heights
        ' shrink by 0.25.
        Dim d As Single = m3dPanel.levVal(lblLev.Text)
        LR = _Left(CType(sender, Label).Tag, 1)
        HV = _Right(CType(sender, Label).Tag, 1)
        frmOutage.HV = HV
        frmOutage.LR = LR
        frmOutage.val = sender.text
        frmOutage.ShowDialog()
        sender.text = frmOutage.val
        frmOutage.Dispose()
        Dim d2 As Single = m3dPanel.levVal(lblLev.Text)


        If d <> d2 Then
            If aq = "Yes" Then
                fixPanelHeight_RightOfDoor(d2 - d)
            ElseIf aq = "No" Then
                fixPanelHeight_LeftOfDoor(d2 - d)
            Else
                ' The first change since a reset asks which door edge the door height refers to.
                ' The answer is cached in aq, so later changes adjust the same side without asking
                ' again.
                If MsgBox("Does Door Height of " & txtDH.Text & " Apply to the Left edge of the door?" & vbCrLf & "YES - " & txtDH.Text & " is the Left Side" & vbCrLf & "NO - " & txtDH.Text & " is the Right Side", MsgBoxStyle.YesNo, "Out of Level Reference") = MsgBoxResult.Yes Then
                    fixPanelHeight_RightOfDoor(d2 - d)
                    aq = "Yes"
                Else
                    fixPanelHeight_LeftOfDoor(d2 - d)
                    aq = "No"
                End If
            End If
        End If
        ' Returning the label to "Level" clears the cache, so the next out-of-level change asks
        ' the question again.
        If lblLev.Text = "Level" Then aq = ""
        Display()
    End Sub
    ''' <summary>
    ''' Adds htDif to all three height fields of each right panel that is not Nothing. Empty slots
    ''' are skipped, and a zero difference returns at once.
    ''' </summary>
    Private Sub fixPanelHeight_RightOfDoor(ByVal htDif As Single)
        If htDif = 0 Then Exit Sub
        For i As Integer = 0 To UBound(mPacific.RightPanel)
            If mPacific.RightPanel(i) IsNot Nothing Then
                mPacific.RightPanel(i).pHeight += htDif
                mPacific.RightPanel(i).pHeight2 += htDif
                mPacific.RightPanel(i).uHeight += htDif
            End If
        Next
    End Sub
    Private Sub fixPanelHeight_LeftOfDoor(ByVal htDif As Single)
        ' This relies on Visual Basic converting the text to a number and back. Because it runs
        ' before the zero check, a zero difference still rewrites the text in numeric form.
        txtDH.Text -= htDif
        If htDif = 0 Then Exit Sub
        ' Each left panel moves opposite to the sign of htDif, matching the door height change
        ' above.
        For i As Integer = 0 To UBound(mPacific.LeftPanel)
            If mPacific.LeftPanel(i) IsNot Nothing Then
                mPacific.LeftPanel(i).pHeight -= htDif
                mPacific.LeftPanel(i).pHeight2 -= htDif
                mPacific.LeftPanel(i).uHeight -= htDif
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the maximum door height for the current door option, based on door width. For
    ''' example, Framed at width 70 gives 84, and SemiFL14 or SemiFL38 at width 69 gives 82. Widths
    ''' over 72 give 84 for both. Any other option exits with the Single default of 0.
    ''' </summary>
    Private Function getMaxHeight() As Single
        If GulDoorOpt = mGulf.GulDoorOpts.Framed Then
            If dbl(txtDW.Text) <= 66 Then
                getMaxHeight = 86
            ElseIf dbl(txtDW.Text) <= 72 Then
                getMaxHeight = 84
            Else
                getMaxHeight = 84
            End If

        ElseIf GulDoorOpt = mGulf.GulDoorOpts.SemiFL14 Or GulDoorOpt = mGulf.GulDoorOpts.SemiFL38 Then
            If dbl(txtDW.Text) <= 66 Then
                getMaxHeight = 86
            ElseIf dbl(txtDW.Text) <= 68 Then
                getMaxHeight = 84
            ElseIf dbl(txtDW.Text) <= 70 Then
                getMaxHeight = 82
            ElseIf dbl(txtDW.Text) <= 72 Then
                getMaxHeight = 80
            Else
                getMaxHeight = 84
            End If
        Else
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Messages go into three buffers: s holds attention notes shown in orange, pt feeds "ERROR_C",
    ''' and pt2 feeds "ERRORS". The buffers are written to txtHelp in that order, so pt2 replaces
    ''' pt, which replaces s. Only s also sets the tooltip.
    ''' </summary>
    Private Sub liveFeedback()
        Dim s As String = ""
        Dim pt As String = ""
        Dim pt2 As String = ""

        'Color 
        If cmbColor.SelectedIndex = -1 Or cmbColor.Text = "" Then pt2 &= "! Select Unit Color" & vbCrLf
        If cmbGlass.SelectedIndex = -1 Or cmbGlass.Text = "" Then pt2 &= "! Select Glass Color" & vbCrLf
        If cmbDoor.SelectedIndex = -1 Then  'nodoor
            pt2 &= "! Select Door Type" & vbCrLf
        End If

        'Total
        If dbl(txtTotal.Text) <> LevelOpening(txtDW.Text) Then
            s &= "! Total Opening is NOT equal to Door plus Inline(s)" & vbCrLf
            s &= "   >> Double_click Total Opening to make it equal to Door + Inline(s)" & vbCrLf
            s &= "   >> Add a Panel OR Edit Panel and Double_click Panel Width" & vbCrLf
        End If
        If dbl(txtTotal.Text) <> LevelOpening(txtDW.Text) Then pt2 &= "! Total Opening is NOT equal to Door plus Inline(s)" & vbCrLf
        If dbl(txtTotal.Text) = 0 Then
            pt2 &= "! Enter Dimension for Total Opening" & vbCrLf
            txtTotal.ForeColor = Color.Red
        Else
            txtTotal.ForeColor = Color.Black
        End If

        'doors
        If noDoor = False And dbl(txtDW.Text) = 0 Then
            pt2 &= "! Door Width Required" & vbCrLf
            txtDW.ForeColor = Color.Red
        Else
            txtDW.ForeColor = Color.Black
        End If

        If dbl(txtDH.Text) = 0 Then
            pt2 &= "! Door Height Required" & vbCrLf
            txtDH.ForeColor = Color.Red
        Else
            txtDH.ForeColor = Color.Black
        End If

        ' A width over 72 turns the field red again. Otherwise it resets to black only when there
        ' is no door or the width is nonzero, so red set by the width-required check above stays.
        If dbl(txtDW.Text) > 72 Then
            pt2 &= "! Door 72 Max Width" & vbCrLf
            txtDW.ForeColor = Color.Red
        ElseIf noDoor Or dbl(txtDW.Text) <> 0 Then
            txtDW.ForeColor = Color.Black
        End If

        ' Example: a Framed door 66 wide gives a maximum of 86, so a height of 88 adds "... 86 Max
        ' Height" and turns txtDH red.
        Dim maxHeight As Single = getMaxHeight()
        If dbl(txtDH.Text) > maxHeight Then
            pt2 &= "! " & cmbDoor.Text & " " & maxHeight & " Max Height" & vbCrLf
            txtDH.ForeColor = Color.Red
        ElseIf dbl(txtDH.Text) <> 0 Then
            txtDH.ForeColor = Color.Black
        End If

        'in line hardware->towel bars
        If Gulf_TB_BTB(mGulf.GulTBL) Or Gulf_TB_BTB(mGulf.GulTBR) Then
            s &= $"! Back-to-back style pulls can contact the other panel{vbCrLf}" &
                "  causing damage to the pull or the panel" & vbCrLf
        End If


        ' Each door option lists the glass names that are unavailable in its thickness.
        If GulDoorOpt = mGulf.GulDoorOpts.Framed Then
            If cmbGlass.Text = "Satin Etched" Or cmbGlass.Text = "Low Iron" Then
                pt2 &= "! Door glass not available in 3/16" & vbCrLf
            End If
        ElseIf GulDoorOpt = mGulf.GulDoorOpts.SemiFL14 Then
            If cmbGlass.Text = "Aquatex" Or cmbGlass.Text = "Pattern 62" Then
                pt2 &= "! Door glass not available in 1/4" & vbCrLf
            End If
        ElseIf GulDoorOpt = mGulf.GulDoorOpts.SemiFL38 Then
            If cmbGlass.Text = "Aquatex" Then
                pt2 &= "! Door glass not available in 3/8" & vbCrLf
            End If
        End If

        ' Only BP_Panel indices 1 and 2 are checked for towel bar rules.
        If mPacific.BP_Panel(1) IsNot Nothing Then
            pt2 &= mGlobal.TowelBarValidation(mPacific.BP_Panel(1))
        End If
        If mPacific.BP_Panel(2) IsNot Nothing Then
            pt2 &= mGlobal.TowelBarValidation(mPacific.BP_Panel(2))
        End If

        ' Only panels that have both a glassLite and its panel are checked, for glass capacity,
        ' the 1.5-inch minimum width and towel bars. For example, a width of 1.25 at index 0
        ' reports position 1 with its Frac text.
        For i As Integer = 0 To UBound(mPacific.LeftPanel)
            If mPacific.LeftPanel(i) IsNot Nothing Then
                If mPacific.LeftPanel(i).glassLite IsNot Nothing Then
                    If mPacific.LeftPanel(i).glassLite.panel IsNot Nothing Then
                        With mPacific.LeftPanel(i).glassLite.panel
                            pt2 &= GlassCapacityFeedback(.topwidth, .panelheight, .glasscolor, .glassthick)
                            If .PanelWidth < 1.5 Then 'ID-1277
                                pt2 &= "! 1 1/2"" minimum width limit. LeftPanel(" & i + 1 & ") " & Frac(.panelwidth) & vbCrLf
                            End If
                        End With
                        pt2 &= mGlobal.TowelBarValidation(mPacific.LeftPanel(i))
                    End If
                End If
            End If
        Next

        For i As Integer = 0 To UBound(mPacific.RightPanel)
            If mPacific.RightPanel(i) IsNot Nothing Then
                If mPacific.RightPanel(i).glassLite IsNot Nothing Then
                    If mPacific.RightPanel(i).glassLite.panel IsNot Nothing Then
                        With mPacific.RightPanel(i).glassLite.panel
                            pt2 &= GlassCapacityFeedback(.topwidth, .panelheight, .glasscolor, .glassthick)
                            If .PanelWidth < 1.5 Then 'ID-1277
                                pt2 &= "! 1 1/2"" minimum width limit. RightPanel(" & i + 1 & ") " & Frac(.panelwidth) & vbCrLf
                            End If
                        End With
                        pt2 &= mGlobal.TowelBarValidation(mPacific.RightPanel(i))
                    End If
                End If
            End If
        Next

        If mPacific.optHDColor = "Dark Anodized" Then
            ' SelectedIndex 9 in either bar list is treated as the puck style option.
            If cmbBarL.SelectedIndex = 9 Or cmbBarR.SelectedIndex = 9 Then ' All Puck Style Hardware,Bar & Knobs
                pt &= "! Puck Style pulls not available in this color" & vbCrLf
            End If
        End If

        ' Outage limits apply only when the first panel on that side is Nothing, meaning the door
        ' meets the wall directly. A non-Village Framed door allows up to 0.875 and a Village unit
        ' up to 0.3125. For example, 0.375 passes Framed but fails Village.
        If (GulDoorOpt = mGulf.GulDoorOpts.Framed) And theVill = False Then
            If mPacific.LeftPanel(0) Is Nothing And dblVOutage(lblLW.Text) > 0.875 Then pt2 &= "! Framed Bypass can not accomodate wall outage over 7/8""" & vbCrLf
            If mPacific.RightPanel(0) Is Nothing And dblVOutage(lblRW.Text) > 0.875 Then pt2 &= "! Framed Bypass can not accomodate wall outage over 7/8""" & vbCrLf
        Else
            ''New restriction as of Nov 3rd 2023
            If theVill Then
                If mPacific.LeftPanel(0) Is Nothing And dblVOutage(lblLW.Text) > 0.3125 Then pt2 &= "! Ripped Jamb outage not allowed for Villages. 1/4"" max" & vbCrLf
                If mPacific.RightPanel(0) Is Nothing And dblVOutage(lblRW.Text) > 0.3125 Then pt2 &= "! Ripped Jamb outage not allowed for Villages. 1/4"" max" & vbCrLf
            End If
        End If

        If theVill And gulGlazedKD <> "Complete Unit" And gulGlazedKD <> "Setup Only" Then
            pt2 &= "! " & gulGlazedKD & " build option not allowed for Villages" & vbCrLf
        End If

        ' The door height and level text are passed so that panel heights are checked against
        ' them; "Level" is passed as the level text's reference value.
        pt2 &= validatePanelHeights(txtDH.Text, lblLev.Text, "Level")

        ' Both BOM checks receive pt2, together with the unit BOM, for oversize pattern glass and
        ' negative quantities.
        mGlobal.checkBomOverSizePatternGlass(pt2, mGlobal.unitBOM)

        If inhouse Then
            If tPO.Text.Trim = "" Then pt2 &= "! PO required" & vbCrLf
            If tBuilder.Text.Trim = "" Then pt2 &= "! Builder & Lot Information required" & vbCrLf
        End If

        If mHeavyPartsCalculation.hasMissingPart Then pt &= "! BOM has missing part" & vbCrLf
        If mPacificPartsCalculation.ComingSoon <> "" Then pt &= "! Part cannot be used : " & mPacificPartsCalculation.ComingSoon & vbCrLf
        If mPacificPartsCalculation.SupplyIssue <> "" Then pt &= "! Supply Chain Issue : " & mPacificPartsCalculation.SupplyIssue & vbCrLf & "  Check ETA calculator for recommended alternatives" & vbCrLf

        If PowderCoat(cmbColor.Text) Then
            s &= "! Powder Coated color option, Extended lead time " & vbCrLf
        End If
        s += mGlobal.SoldAsIs()
        s += mGlobal.glassOversizedForTruck()

        mGlobal.checkBomNegatives(pt2, mGlobal.unitBOM)

        ' The help text and tooltip are cleared first, so stale messages vanish once their
        ' conditions clear.
        txtHelp.Text = ""
        ToolTip1.SetToolTip(txtHelp, "")
        If Len(s) > 0 Then
            txtHelp.ForeColor = Color.Orange
            Dim t As String = "ATTENTION : " & vbCrLf & s
            txtHelp.Text = t
            ToolTip1.SetToolTip(txtHelp, t)
        End If
        If Len(pt) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERROR_C : " & vbCrLf & pt
        End If
        If Len(pt2) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERRORS : " & vbCrLf & pt2
        End If
        lblIsStock.Text = IIf(mPacific.StockDoor, "Stock Door", "Custom Door")

        ' The price shows 0 when there is no BOM or hasErrors(True) reports errors.
        If (unitBOM Is Nothing) OrElse (hasErrors(True)) Then
            lblPrice.Text = 0
        Else
            lblPrice.Text = Math.Round(unitBOM.BomListPrice, 2).ToString("#.00")
        End If

        ' Every branch calls displayPrice. The branches differ only in whether txtMultiplier is
        ' passed: the first two branches omit it and the rest include it.
        If inhouse AndAlso customer IsNot Nothing AndAlso unitBOM IsNot Nothing Then
            displayPrice(lblPrice, ToolTip1)
        ElseIf (inhouse = False AndAlso RoleIsCustomerNet() AndAlso unitBOM IsNot Nothing) And txtMultiplier.Text = "" Then
            displayPrice(lblPrice, ToolTip1)
        ElseIf (inhouse = False AndAlso RoleIsCustomerNet() AndAlso unitBOM IsNot Nothing) And txtMultiplier.Text <> "" Then
            displayPrice(lblPrice, ToolTip1, txtMultiplier)
        Else
            displayPrice(lblPrice, ToolTip1, txtMultiplier)
        End If

    End Sub


    ''' <summary>
    ''' IIf returns Object, so the selected iLoc value is converted back on return.
    ''' </summary>
    Private Function HingeLocation() As iLoc
        'if checked then door hinges at right
        Return IIf(ckHandleLeft.Checked, iLoc.iRight, iLoc.iLeft)
    End Function


End Class
