' Shows and edits the door's side panels through a row of labels: ActivePanelDisplay counts the
' filled entries of LeftPanel and RightPanel, shows up to three name labels per side and moves the
' wall labels lblLW and lblRW to the slot after the last one shown. Clicks on those labels open
' dialogs (frmAddPanel, frmHardware, frmOutage, frmOutage2) filled from the arrays and text boxes,
' copy the results back, dispose the dialog and then call Display to redraw. A right-click stores
' its label in PanelDelete, and the context-menu handlers read that label, so they act on
' whichever panel label was last right-clicked. A level change moves stored panel heights on the
' handle side by the level difference, and liveFeedback gathers errors, notices and warnings into
' txtHelp and sets the price label.
Partial Public Class frmCarHybrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the panel label last right-clicked in labels_MouseDown; mnuDelete_Click and
    ''' mnuAddHardware_Click read its Tag and Text to find the side and slot.
    ''' </summary>
    Dim PanelDelete As Label
    ''' <summary>
    ''' One hover font and one plain font are created per form and shared by every label the mouse
    ''' handlers touch.
    ''' </summary>
    Dim lblHoverFont As New Font("Microsoft Sans Serif", 8, FontStyle.Bold Or FontStyle.Underline)
    Dim lblPlainFont As New Font("Microsoft Sans Serif", 8, FontStyle.Regular)


    ''' <summary>
    ''' Hides every panel label, counts the non-Nothing entries per side, then reveals that many
    ''' slots from index 0 upward, so it relies on filled entries being contiguous from the start of
    ''' each array.
    ''' </summary>
    Private Sub ActivePanelDisplay()

        lblL1.Visible = False
        lblL2.Visible = False
        lblL3.Visible = False
        lblPlumbDistL.Visible = False

        lblR1.Visible = False
        lblR2.Visible = False
        lblR3.Visible = False
        lblPlumbDistR.Visible = False

        ' Puts the wall labels back in the first slot, which is where they stay when a side has no
        ' panels.
        lblLW.Location = lblL1.Location
        lblRW.Location = lblR1.Location

        Dim lefts As Integer, rights As Integer

        ' RightPanel is indexed with LeftPanel's bound here, so both arrays need the same length.
        For i = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then lefts = lefts + 1
            If RightPanel(i) IsNot Nothing Then rights = rights + 1
        Next
        ' Each filled panel pushes the wall label one slot on: with two left panels, lblL1 and
        ' lblL2 show their names and lblLW ends at lblL3's position. A fourth panel gets no label,
        ' and lblLW stays at the plumb-distance position.
        If lefts > 0 Then
            lblLW.Location = lblL2.Location
            lblL1.Visible = True
            lblL1.Text = LeftPanel(0).pName
        End If
        If lefts > 1 Then
            lblLW.Location = lblL3.Location
            lblL2.Visible = True
            lblL2.Text = LeftPanel(1).pName
        End If
        If lefts > 2 Then
            lblLW.Location = lblPlumbDistL.Location
            lblL3.Visible = True
            lblL3.Text = LeftPanel(2).pName
        End If

        If rights > 0 Then
            lblRW.Location = lblR2.Location
            lblR1.Visible = True
            lblR1.Text = RightPanel(0).pName
        End If
        If rights > 1 Then
            lblRW.Location = lblR3.Location
            lblR2.Visible = True
            lblR2.Text = RightPanel(1).pName
        End If
        If rights > 2 Then
            lblRW.Location = lblPlumbDistR.Location
            lblR3.Visible = True
            lblR3.Text = RightPanel(2).pName
        End If


    End Sub


    ''' <summary>
    ''' Builds a document path from url and hands it to openLink; the door help icon below does the
    ''' same with another file.
    ''' </summary>
    Private Sub NORREVO_HelpIcon_DoubleClick(sender As Object, e As EventArgs) Handles NORREVO_HelpIcon.DoubleClick
        Dim File As String = url & "Documents/" & "NORREVO_Info.png"
        openLink(File)
    End Sub
    Private Sub Door_HelpIcon_DoubleClick(sender As Object, e As EventArgs) Handles DoorHelpIcon.DoubleClick
        Dim File As String = url & "Documents/" & "Door_Opening.png"
        openLink(File)
    End Sub
    ''' <summary>
    ''' Handles MouseEnter despite its name; sender is typed Object, so the Font assignment is
    ''' late-bound and works for any label wired here.
    ''' </summary>
    Private Sub labels_MouseHover(sender As Object, e As EventArgs) Handles lblL1.MouseEnter, lblL2.MouseEnter, lblL3.MouseEnter, _
        lblLev.MouseEnter, lblLW.MouseEnter, lblR1.MouseEnter, lblR2.MouseEnter, lblR3.MouseEnter, lblRW.MouseEnter
        sender.Font = lblHoverFont
    End Sub

    Private Sub labels_MouseLeave(sender As Object, e As EventArgs) Handles lblL1.MouseLeave, lblL2.MouseLeave, lblL3.MouseLeave, _
        lblLev.MouseLeave, lblLW.MouseLeave, lblR1.MouseLeave, lblR2.MouseLeave, lblR3.MouseLeave, lblRW.MouseLeave
        sender.Font = lblPlainFont
    End Sub

    ''' <summary>
    ''' A right-click only records the label and opens Popup at the click point. A left-click edits
    ''' the panel, taking the side from the Tag's first character and the slot from its last digit
    ''' minus one, so a Tag ending in 2 edits index 1.
    ''' </summary>
    Private Sub labels_MouseDown(sender As Object, e As MouseEventArgs) Handles lblL1.MouseDown, lblL2.MouseDown, lblL3.MouseDown, _
           lblR1.MouseDown, lblR2.MouseDown, lblR3.MouseDown
        If e.Button = MouseButtons.Right Then
            PanelDelete = sender
            Popup.Show(sender, e.Location)
        ElseIf e.Button = MouseButtons.Left Then
            Dim lr As String = _Left(sender.Tag, 1)
            Dim Hand As Integer = dbl(_Right(sender.Tag, 1)) - 1
            If lr = "L" Then
                frmAddPanel.thisPanel = LeftPanel(Hand)
                frmAddPanel.thisLocation = iLoc.iLeft
            End If
            If lr = "R" Then
                frmAddPanel.thisPanel = RightPanel(Hand)
                frmAddPanel.thisLocation = iLoc.iRight
            End If
            ' The dialog gets a fixed 0.375 thickness and the current opening, door and unit
            ' dimensions as they stand in the text boxes.
            frmAddPanel.thisThick = 0.375
            frmAddPanel.thisIndex = Hand
            frmAddPanel.thisTotal = txtTotal.Text
            frmAddPanel.thisDoorW = txtDW.Text
            frmAddPanel.thisDoorH = txtDH.Text
            frmAddPanel.thisUnitH = txtUH.Text
            frmAddPanel.editMode = True
            frmAddPanel.ShowDialog()
            ' The array entry is replaced only when the dialog reports a save; a cancel leaves the
            ' panel untouched, but the dialog is still disposed and the form redrawn.
            If frmAddPanel.saved = True Then
                If lr = "L" Then LeftPanel(Hand) = frmAddPanel.thisPanel
                If lr = "R" Then RightPanel(Hand) = frmAddPanel.thisPanel
            End If
            ' Disposing the default instance makes the next use of frmAddPanel build a fresh form,
            ' so no field values carry over between edits.
            frmAddPanel.Dispose()
            Display()

        End If

    End Sub

    ''' <summary>
    ''' Clears the chosen slot and every later slot on the same side, so the filled entries stay
    ''' contiguous for ActivePanelDisplay; Display runs whether or not the user confirms.
    ''' </summary>
    Private Sub mnuDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click
        If MsgBox("Are you sure you want to delete " & PanelDelete.Text & "?" & vbNewLine & "This will delete this and any panels after this one!", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim lr As String = _Left(PanelDelete.Tag, 1)
            Dim Hand As Integer = dbl(_Right(PanelDelete.Tag, 1)) - 1
            For i = Hand To UBound(LeftPanel)
                If lr = "L" Then LeftPanel(i) = Nothing
                If lr = "R" Then RightPanel(i) = Nothing
            Next
        End If
        Display()

    End Sub

    ''' <summary>
    ''' Gives the hardware dialog the chosen panel and, past slot 0, the panel before it, because
    ''' the dialog may change both. On save both are written back, then the display and the feedback
    ''' text are refreshed.
    ''' </summary>
    Private Sub mnuAddHardware_Click(sender As Object, e As EventArgs) Handles mnuAddHardware.Click
        Dim lr As String = _Left(PanelDelete.Tag, 1)
        Dim Hand As Integer = dbl(_Right(PanelDelete.Tag, 1)) - 1
        If lr = "L" Then
            frmHardware.thisPanel = LeftPanel(Hand)
            frmHardware.thisLocation = iLoc.iLeft
            If Hand > 0 Then
                frmHardware.prevPanel = LeftPanel(Hand - 1)
            End If
        End If
        If lr = "R" Then
            frmHardware.thisPanel = RightPanel(Hand)
            frmHardware.thisLocation = iLoc.iRight
            If Hand > 0 Then
                frmHardware.prevPanel = RightPanel(Hand - 1)
            End If
        End If
        frmHardware.thisIndex = Hand
        frmHardware.ShowDialog()

        If frmHardware.saved = True Then
            If lr = "L" Then
                LeftPanel(Hand) = frmHardware.thisPanel
                If Hand > 0 Then LeftPanel(Hand - 1) = frmHardware.prevPanel
            End If
            If lr = "R" Then
                RightPanel(Hand) = frmHardware.thisPanel
                If Hand > 0 Then RightPanel(Hand - 1) = frmHardware.prevPanel
            End If
        End If

        frmHardware.Dispose()
        Display()
        liveFeedback()
    End Sub


    Private Sub Plumb_MouseDown(sender As Object, e As MouseEventArgs) Handles lblLW.MouseDown, lblRW.MouseDown
        Dim Hand As String = _Left(sender.Tag, 1)
        If e.Button = MouseButtons.Right And _Left(sender.text, 1) = "P" Or (_Left(sender.text, 1) = "L" Or _Left(sender.text, 1) = "K" Or _Left(sender.text, 1) = "U") Then
            If Hand = "L" Then
                ' Counting i from minus the upper bound up to 0 and indexing with -i walks the
                ' side from its last slot down to 0; any buttress or notch panel ends the handler
                ' before the dialog opens or Display runs.
                For i = -UBound(LeftPanel) To 0
                    If LeftPanel(-i) IsNot Nothing Then
                        If isButtressPanel(LeftPanel(-i).pType) OrElse isNotchPanel(LeftPanel(-i).pType) Then
                            Exit Sub
                        End If
                    End If
                Next
            ElseIf Hand = "R" Then
                For i = -UBound(RightPanel) To 0
                    If RightPanel(-i) IsNot Nothing Then
                        If isButtressPanel(RightPanel(-i).pType) OrElse isNotchPanel(RightPanel(-i).pType) Then
                            Exit Sub
                        End If
                    End If
                Next
            End If
            ' frmOutage2 gets the side's plumb distance, the side letter and the label's text;
            ' afterwards both the distance label and the clicked label are overwritten from the
            ' dialog with no saved check.
            Dim pld As String = IIf(Hand = "L", lblPlumbDistL.Text, lblPlumbDistR.Text)
            frmOutage2.Dist = pld
            frmOutage2.LR = Hand
            frmOutage2.val = sender.text
            frmOutage2.ShowDialog()

            If Hand = "L" Then
                lblPlumbDistL.Text = frmOutage2.Dist
            Else
                lblPlumbDistR.Text = frmOutage2.Dist
            End If

            sender.text = frmOutage2.val
            frmOutage2.Dispose()

        ElseIf e.Button = MouseButtons.Left And _Left(sender.text, 1) = "P" Or (_Left(sender.text, 1) = "I" Or _Left(sender.text, 1) = "O") Then
            ' The Tag's last character goes to frmOutage as HV, and the dialog's val replaces the
            ' label text on return.
            Dim hv As String = _Right(sender.Tag, 1)
            frmOutage.HV = hv
            frmOutage.LR = Hand
            frmOutage.val = sender.text
            frmOutage.ShowDialog()

            sender.text = frmOutage.val
            frmOutage.Dispose()
        End If
        Display()
    End Sub

    ''' <summary>
    ''' Reads the level before and after frmOutage and passes the change to the height fixer for the
    ''' handle side. If levVal gives 0 before and 0.25 after, left handling lowers the door, unit
    ''' and left panel heights by 0.25, otherwise the right panels rise by 0.25.
    ''' </summary>
    Private Sub Level_Change(sender As Object, e As EventArgs) Handles lblLev.Click
        Dim oLvl As Single, nLvl As Single

        ' The old and new values are read only when the sender is lblLev; for any other sender
        ' both stay 0 and no heights change.
        If sender.name = "lblLev" Then oLvl = levVal(lblLev.Text)

        Dim Hand As String = _Left(sender.Tag, 1)
        Dim num As String = _Right(sender.Tag, 1)
        frmOutage.HV = num
        frmOutage.LR = Hand
        frmOutage.val = sender.text
        frmOutage.ShowDialog()

        sender.text = frmOutage.val
        frmOutage.Dispose()

        If sender.name = "lblLev" Then nLvl = levVal(lblLev.Text)
        If oLvl <> nLvl Then
            If ckHandleLeft.Checked Then
                fixPanelHeight_LeftOfDoor(nLvl - oLvl)
            Else
                fixPanelHeight_RightOfDoor(nLvl - oLvl)
            End If
        End If

        Display()


    End Sub

    ''' <summary>
    ''' Adds the level difference to both panel heights and the unit height of each filled right
    ''' panel, so the panel keeps the same offsets from its unit height; a zero difference changes
    ''' nothing.
    ''' </summary>
    Private Sub fixPanelHeight_RightOfDoor(ByVal htDif As Single)

        If htDif = 0 Then Exit Sub

        For i = 0 To UBound(RightPanel)
            If RightPanel(i) IsNot Nothing Then
                RightPanel(i).pHeight += htDif
                RightPanel(i).pHeight2 += htDif
                RightPanel(i).uHeight += htDif 'Recalculates the unit height to same total
            End If
        Next

    End Sub
    ''' <summary>
    ''' Subtracts the difference from the door and unit heights and from every filled left panel,
    ''' the opposite sign to the right-of-door case.
    ''' </summary>
    Private Sub fixPanelHeight_LeftOfDoor(ByVal htDif As Single)

        ' These lines run before the zero check, so the text boxes are rewritten as numbers on
        ' every call, even when htDif is 0.
        txtDH.Text -= htDif
        txtUH.Text -= htDif

        If htDif = 0 Then Exit Sub

        For i = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then
                LeftPanel(i).pHeight -= htDif
                LeftPanel(i).pHeight2 -= htDif

                LeftPanel(i).uHeight -= htDif 'Recalculates the unit height to same total
            End If
        Next

    End Sub

    ''' <summary>
    ''' Errors block the BOM, notices come from the parts supply, warnings only alert. The help box
    ''' shows the most severe list that is not empty.
    ''' </summary>
    Private Sub liveFeedback()
        ' Each list builds one line per problem, each line starting with "! " and ending in
        ' vbNewLine.
        Dim sWarning As String = ""
        Dim sNotice As String = ""
        Dim sError As String = ""

        If cmbColor.SelectedIndex = -1 Or cmbColor.Text = "" Then sError &= "! Select Unit Color" & vbNewLine
        If cmbGlass.SelectedIndex = -1 Or cmbGlass.Text = "" Then sError &= "! Select Glass Color" & vbNewLine
        If cmbDoor.SelectedIndex = -1 Then sError &= "! Select Door Mount" & vbNewLine
        If cmbOptionTop.SelectedIndex = -1 Then sError &= "! Select Top Option" & vbNewLine
        If cmbCurb.SelectedIndex = -1 Then sError &= "! Select Curb Option" & vbNewLine
        ' The two install options are required only when hasPanels() is true.
        If cmbPanelInstallB.SelectedIndex = -1 And hasPanels() Then sError &= "! Select Base Install Option" & vbNewLine
        If cmbPanelInstallW.SelectedIndex = -1 And hasPanels() Then sError &= "! Select Wall Install Option" & vbNewLine

        ' A mismatch between the total and the door-plus-inline width goes to both the warning
        ' list and the error list.
        If dbl(txtTotal.Text) <> LevelOpening(txtDW.Text) Then
            sWarning &= "! Total Opening is NOT equal to Door plus Inline(s)" & vbNewLine
            sWarning &= "   >> Double_click Total Opening to make it equal to Door + Inline(s)" & vbNewLine
            sWarning &= "   >> Add a Panel OR Edit Panel and Double_click Panel Width" & vbNewLine
            sError &= "! Total Opening is NOT equal to Door plus Inline(s)" & vbNewLine
        End If
        ' Each dimension check also sets the box's text colour on every call, so a corrected value
        ' turns black again.
        If dbl(txtTotal.Text) = 0 Then
            sError &= "! Enter Dimension for Total Opening" & vbNewLine
            txtTotal.ForeColor = Color.Red
        Else
            txtTotal.ForeColor = Color.Black
        End If
        If dbl(txtDW.Text) = 0 Then
            sError &= "! Door Width Required" & vbNewLine
            txtDW.ForeColor = Color.Red
        Else
            txtDW.ForeColor = Color.Black
        End If
        If dbl(txtDH.Text) = 0 Then
            sError &= "! Door Height Required" & vbNewLine
            txtDH.ForeColor = Color.Red
        Else
            txtDH.ForeColor = Color.Black
        End If
        If dbl(txtUH.Text) = 0 Then
            sError &= "! Unit Height Required" & vbNewLine
            txtUH.ForeColor = Color.Red
        ElseIf dbl(txtUH.Text) < dbl(txtDH.Text) Then
            sError &= "! Unit Height cannot be less than Door Height" & vbNewLine
            txtUH.ForeColor = Color.Red
        Else
            txtUH.ForeColor = Color.Black
        End If

        ' Glass capacity, the industry minimum width and towel bars are checked on every panel.
        For i As Integer = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then
                If LeftPanel(i).glassLite IsNot Nothing AndAlso LeftPanel(i).glassLite.panel IsNot Nothing Then
                    With LeftPanel(i).glassLite.panel
                        sError += GlassCapacityFeedback(.topwidth, .panelheight, .glasscolor, .glassthick)
                        ' The message gives the slot one-based, so index 0 is reported as
                        ' LeftPanel(1).
                        If .PanelWidth < 1.5 Then sError += "! 1 1/2"" minimum width limit. LeftPanel(" & i + 1 & ") " & Frac(.panelwidth) & vbNewLine
                    End With
                End If
                sError += TowelBarValidation(LeftPanel(i))
            End If
            If RightPanel(i) IsNot Nothing Then
                If RightPanel(i).glassLite IsNot Nothing AndAlso RightPanel(i).glassLite.panel IsNot Nothing Then
                    With RightPanel(i).glassLite.panel
                        sError += GlassCapacityFeedback(.topwidth, .panelheight, .glasscolor, .glassthick)
                        If .PanelWidth < 1.5 Then sError += "! 1 1/2"" minimum width limit. RightPanel(" & i + 1 & ") " & Frac(.panelwidth) & vbNewLine
                    End With
                End If
                sError += TowelBarValidation(RightPanel(i))
            End If
        Next
        ' The door panel gets the towel bar check too, outside the side loops.
        sError &= TowelBarValidation(DoorPanel)

        ' Curb leveler works only over a full curb base without rises or returns.
        If curbLeveler = True Then
            If hasNotchedPanel() Or hasButtressPanel() Or hasReturnPanel() Then sError &= "! Curb Leveler is not compatable with Rises or Returns" & vbNewLine
            If Not AtlCurbOpt = AtlCurbOpts.CurbBase Then sError &= "! Curb Leveler for use with Full Curb Base" & vbNewLine
        End If

        If panelsHaveBaseOrTopOutage() Then sError &= "! Set panel base and top outages to 'Level' for configurations with a door" & vbNewLine

        sError += validatePanelHeights(txtDH.Text, lblLev.Text, "Level")
        checkBomOverSizePatternGlass(sError, unitBOM)

        ' The PO and builder fields are required only when inhouse is true.
        If inhouse = True Then
            If tPO.Text.Trim = "" Then sError &= "! PO required" & vbNewLine
            If tBuilder.Text.Trim = "" Then sError &= "! Builder & Lot Information required" & vbNewLine
        End If

        If hasMissingPart Then sNotice &= "! BOM has missing part" & vbNewLine
        If ComingSoon <> "" Then sNotice &= "! Part cannot be used : " & ComingSoon & vbNewLine
        If SupplyIssue <> "" Then sNotice &= "! Supply Chain Issue : " & SupplyIssue & vbNewLine & "  Check ETA calculator for recommended alternatives" & vbNewLine

        If PowderCoat(cmbColor.Text) Then sWarning &= "! Powder Coated color option, Extended lead time " & vbNewLine
        sWarning += SoldAsIs()
        sWarning += glassOversizedForTruck()
        checkBomNegatives(sError, unitBOM)

        ' The tooltip is cleared first and set only in the warning branch, so notices and errors
        ' change the text and colour but not the tooltip.
        txtHelp.Text = ""
        ToolTip1.SetToolTip(txtHelp, "")
        If Len(sWarning) > 0 Then
            txtHelp.ForeColor = Color.Orange
            txtHelp.Text = "ATTENTION : " & vbNewLine & sWarning
            ToolTip1.SetToolTip(txtHelp, txtHelp.Text)
        End If
        If Len(sNotice) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERROR_C : " & vbNewLine & sNotice
        End If
        If Len(sError) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERRORS : " & vbNewLine & sError
        End If

        lblIsStock.Text = IIf(StockDoor = True, "Stock Door", "Custom Door")

        ' The price shows 0 when there is no BOM or hasErrors(True) reports errors; otherwise the
        ' "#.00" format turns 1234.567 into "1234.57" and 0.5 into ".50", with no leading zero.
        If unitBOM Is Nothing OrElse hasErrors(True) Then
            lblPrice.Text = 0
        Else
            lblPrice.Text = Math.Round(unitBOM.BomListPrice, 2).ToString("#.00")
        End If
        ' Three price paths: inhouse with a customer and a BOM, a customer-net role outside
        ' inhouse with an empty multiplier box, and every other case, which also passes
        ' txtMultiplier.
        If inhouse = True AndAlso customer IsNot Nothing AndAlso unitBOM IsNot Nothing Then
            displayPrice(lblPrice, ToolTip1)
        ElseIf inhouse = False AndAlso RoleIsCustomerNet() AndAlso unitBOM IsNot Nothing AndAlso txtMultiplier.Text = "" Then
            displayPrice(lblPrice, ToolTip1)
        Else
            displayPrice(lblPrice, ToolTip1, txtMultiplier)
        End If
    End Sub

    ''' <summary>
    ''' Does nothing unless ProgrammerMe() is true; then it sets OK_toMaintain before calling
    ''' setForm_OK_toMaintain.
    ''' </summary>
    Private Sub btnDefault_Click(sender As Object, e As EventArgs) Handles btnDefault.Click
        If ProgrammerMe() Then
            OK_toMaintain = True
            setForm_OK_toMaintain()
        End If
    End Sub

End Class
