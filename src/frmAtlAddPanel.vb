''' <summary>
''' Adds one side panel to an Atlantic unit. The caller sets thisIndex, thisLocation, the unit
''' strings and thisGlass, and reads thisPanel after it closes: Nothing when cancelled.
''' </summary>
Public Class frmAtlAddPanel
    Public thisPanel As New PanelDims
    Public thisLocation As iLoc
    Public thisIndex As Integer
    Public thisTotal, thisDoorW, thisDoorH, thisUnitH, thisLevB, thisGlass As String
    Private hoverFont As New Font("Microsoft Sans Serif", 8, FontStyle.Bold Or FontStyle.Underline)
    Private plainFont As New Font("Microsoft Sans Serif", 8, FontStyle.Regular)

    Private Sub frmAtlAddPanel_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter moves to the next control like Tab.
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(ActiveControl, True, True, True, False)
            liveFeedback()
            e.SuppressKeyPress = True
        Else
            liveFeedback()
        End If
    End Sub

    Private Sub frmAtlAddPanel_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        liveFeedback()
    End Sub

    Private Sub frmAtlAddPanel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Title and Tag both end with the side, so the same form text reads "(Left)" or "(Right)"
        ' and Tag gains an "L" or "R".
        Me.Text += IIf(thisLocation = iLoc.iLeft, " (Left)", " (Right)")
        ' Outage_Click reads the side from the first character of Tag.
        Me.Tag += IIf(thisLocation = iLoc.iLeft, "L", "R")
        ' No panel type is selected yet, so the picture, the boxes and the default heights are set
        ' only once cmbPanels changes.
        cmbStep.SelectedIndex = 0
        fillPanelCombo()
        liveFeedback()
    End Sub

    ''' <summary>
    ''' The first panel may be any type. Later panels are returns, limited by the panel before
    ''' them. An angled wall return stands for a wall at an angle after a full height panel.
    ''' </summary>
    Private Sub fillPanelCombo()
        ' The list is rebuilt each time, so the allowed types depend only on thisIndex and the
        ' type of the panel before on the same side.
        With cmbPanels.Items
            .Clear()
            If thisIndex = 0 Then
                .Add("Full Panel - Inline")
                .Add("Full Panel - Return")
                .Add("Half Panel - Inline")
                .Add("Half Panel - Return")
                .Add("Notch Panel - Inline")
                .Add("Notch Panel - Return")
                .Add("Double Notch - Inline")
                .Add("Double Notch - Return")
                .Add("Angled Wall - Return")
            Else
                ' After a full-height panel without a notch, the four return kinds are offered.
                ' After a half or notched panel, only a half return is offered. If the previous
                ' type fits neither test, the list stays empty and Save cannot pass its type
                ' check.
                If m3dPanel.isFullheightPanel(prevPType) And Not m3dPanel.isNotchPanel(prevPType) Then
                    .Add("Full Panel - Return")
                    .Add("Notch Panel - Return")
                    .Add("Double Notch - Return")
                    .Add("Angled Wall - Return")
                End If
                If m3dPanel.isButtressPanel(prevPType) Or m3dPanel.isNotchPanel(prevPType) Then .Add("Half Panel - Return")
            End If
        End With
    End Sub

    Private Sub cmbPanels_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPanels.SelectedIndexChanged
        ' Order matters: setPicture resets and shows the boxes for the new type, ShowDefault fills
        ' the heights from them, and liveFeedback then checks the result.
        setPicture()
        ShowDefault()
        liveFeedback()
    End Sub

    Sub setPicture()
        HideTextBoxes()
        ' Tests run on the item text. "Double Notch" also contains "Notch", so isDoubleNotch must
        ' be tested before isNotchPanel, and "Angled Wall" is tested before the rest.
        If isAngledWall() Then
            Image1.Image = Nothing
            ShowAngWallTextBoxes()
        ElseIf isLevelPanel() Then
            Image1.Image = My.Resources.LevelPanel
            ShowLevelTextBoxes()
        ElseIf isButtressPanel() Then
            If isNotchPanel() Then
                Image1.Image = IIf(thisLocation = iLoc.iRight, My.Resources.RightHalfNotchPanel, My.Resources.LeftHalfNotchPanel)
                ShowButtressNotchTextBoxes()
            Else
                Image1.Image = IIf(thisLocation = iLoc.iRight, My.Resources.RightHalfPanel, My.Resources.LeftHalfPanel)
                ShowButtressTextBoxes()
            End If
        ElseIf isDoubleNotch() Then
            Image1.Image = IIf(thisLocation = iLoc.iRight, My.Resources.RightDblNotchPanel, My.Resources.LeftDblNotchPanel)
            ShowNotchedTextBoxes()
            ' The second seat and rise of a double notch are the extra boxes, lettered E and D to
            ' match the picture.
            lblBW2.Visible = True : txtBW2.Visible = True : txtBW2.Text = "E" : lblLev3.Visible = True
            lblBH2.Visible = True : txtBH2.Visible = True : txtBH2.Text = "D" : lblPlm2.Visible = True
        ElseIf isNotchPanel() Then
            Image1.Image = IIf(thisLocation = iLoc.iRight, My.Resources.RightNotchPanel, My.Resources.LeftNotchPanel)
            ShowNotchedTextBoxes()
        End If
        ' Both heights show for every type; the far height is worked out by adjustPanelHeight2,
        ' not typed from scratch.
        lblPH.Visible = True : txtPH.Visible = True
        lblPH2.Visible = True : txtPH2.Visible = True
    End Sub

    Private Sub HideTextBoxes()
        ' Hidden boxes hold "0" so they pass the numeric checks; shown ones get the letter of the
        ' picture, an error until a number is typed.
        lblSplit.Visible = False
        lblPW.Visible = False : txtPW.Visible = False : txtPW.Text = "0" : txtPW.Enabled = True : lblLev.Visible = False
        lblBW.Visible = False : txtBW.Visible = False : txtBW.Text = "0" : txtBW.Enabled = True : lblLev2.Visible = False
        lblBH.Visible = False : txtBH.Visible = False : txtBH.Text = "0" : txtBH.Enabled = True : lblPlm1.Visible = False
        lblBW2.Visible = False : txtBW2.Visible = False : txtBW2.Text = "0" : txtBW2.Enabled = True : lblLev3.Visible = False
        lblBH2.Visible = False : txtBH2.Visible = False : txtBH2.Text = "0" : txtBH2.Enabled = True : lblPlm2.Visible = False
        ' The return frame and label follow the selected item. The angle and step inside them are
        ' only checked and saved for returns.
        lblReturn.Visible = Not isInline()
        frmReturn.Visible = Not isInline()
        ' The step choice is off by default; only ShowButtressTextBoxes turns it back on, for half
        ' returns.
        cmbStep.Enabled = False
        ckDeduct.Visible = False : ckDeduct.Checked = False
        cmbReturn.Enabled = True
    End Sub

    Private Sub ShowAngWallTextBoxes()
        ' The angled wall has no glass of its own: a fixed width of 1, and the neighbouring glass
        ' may take a 1 deduction.
        lblPW.Visible = True : txtPW.Visible = True : txtPW.Text = "1" : txtPW.Enabled = False
        ckDeduct.Visible = True
        ' With cmbReturn disabled, the angled wall keeps the return choice that ShowDefault leaves
        ' on the first item.
        cmbReturn.Enabled = False
    End Sub

    Private Sub ShowLevelTextBoxes()
        ' Splitting the width only applies to inline panels, which share the opening with the
        ' other side.
        lblSplit.Visible = isInline()
        lblPW.Visible = True : txtPW.Visible = True : txtPW.Text = "A"
    End Sub

    Private Sub ShowButtressTextBoxes()
        lblBW.Visible = True : txtBW.Visible = True : txtBW.Text = "A" : lblLev2.Visible = True
        lblBH.Visible = True : txtBH.Visible = True : txtBH.Text = "B" : lblPlm1.Visible = True
        ' A later half return takes its rise from the panel before, unless that one is full
        ' height without a notch.
        If thisIndex > 0 And Not isInline() Then
            If m3dPanel.isFullheightPanel(prevPType) And Not m3dPanel.isNotchPanel(prevPType) Then
                cmbStep.Enabled = True
            Else
                ' The rise is set to 0 and hidden, so it passes the numeric check, adds nothing to
                ' the far height, and is skipped by the range checks.
                txtBH.Text = 0 : txtBH.Visible = False : lblBH.Visible = False : lblPlm1.Visible = False
            End If
        ElseIf thisIndex = 0 And Not isInline() Then
            ' The first half return may choose a metal step; cmbReturn_SelectedIndexChanged then
            ' proposes 1 for 90° and 0 otherwise.
            cmbStep.Enabled = True
        End If
    End Sub

    Private Sub ShowButtressNotchTextBoxes()
        lblBW.Visible = True : txtBW.Visible = True : txtBW.Text = "A" : lblLev2.Visible = True
        ' The first rise of a half notch is shown only after a plain full-height panel; otherwise
        ' it stays hidden at 0.
        If m3dPanel.isFullheightPanel(prevPType) And Not m3dPanel.isNotchPanel(prevPType) Then
            lblBH.Visible = True : txtBH.Visible = True : txtBH.Text = "B"
        End If
        lblBW2.Visible = True : txtBW2.Visible = True : txtBW2.Text = "C" : lblLev3.Visible = True
        lblBH2.Visible = True : txtBH2.Visible = True : txtBH2.Text = "D" : lblPlm2.Visible = True
    End Sub

    Private Sub ShowNotchedTextBoxes()
        lblSplit.Visible = isInline()
        lblPW.Visible = True : txtPW.Visible = True : txtPW.Text = "A"
        lblBW.Visible = True : txtBW.Visible = True : txtBW.Text = "C" : lblLev2.Visible = True
        lblBH.Visible = True : txtBH.Visible = True : txtBH.Text = "B" : lblPlm1.Visible = True
    End Sub

    ''' <summary>
    ''' The kind is read from the item text: "Full" level, "Half" buttress, "Notch", "Double",
    ''' and "Inline" against return.
    ''' </summary>
    Private Function isInline() As Boolean
        ' InStr gives a 1-based position, or 0 when the text is absent. With no selection, every
        ' kind test is therefore false.
        Return InStr(cmbPanels.SelectedItem, "Inline") > 0
    End Function
    Private Function isNotchPanel() As Boolean
        Return InStr(cmbPanels.SelectedItem, "Notch") > 0
    End Function
    Private Function isDoubleNotch() As Boolean
        Return InStr(cmbPanels.SelectedItem, "Double") > 0
    End Function
    Private Function isButtressPanel() As Boolean
        Return InStr(cmbPanels.SelectedItem, "Half") > 0
    End Function
    Private Function isAngledWall() As Boolean
        Return InStr(cmbPanels.SelectedItem, "Angled Wall") > 0
    End Function
    Private Function isLevelPanel() As Boolean
        Return InStr(cmbPanels.SelectedItem, "Full") > 0
    End Function
    Private Function pLeft() As Boolean
        Return thisLocation = iLoc.iLeft
    End Function

    ''' <summary>
    ''' Each call reads mPacific afresh for the same side at thisIndex - 1. Nothing for the first
    ''' panel makes prevPH2 give 0 and prevPType give Door.
    ''' </summary>
    Private Function prevPanel() As PanelDims
        If thisIndex = 0 Then Return Nothing
        Return IIf(pLeft(), mPacific.LeftPanel(thisIndex - 1), mPacific.RightPanel(thisIndex - 1))
    End Function
    Private Function prevPH2() As Single
        If prevPanel() Is Nothing Then Return 0
        Return prevPanel().pHeight2
    End Function
    ''' <summary>
    ''' The first panel follows the door.
    ''' </summary>
    Private Function prevPType() As panelTypes
        If prevPanel() Is Nothing Then Return panelTypes.Door
        Return prevPanel().pType
    End Function

    ''' <summary>
    ''' An inline full or notch panel proposes what is left of the total after the door and an
    ''' inline first panel on the other side.
    ''' </summary>
    Private Sub setInlinePanelWidth()
        Dim retWidth As Single
        ' Half panels and returns keep whatever width is typed; only inline full or notch panels
        ' get a proposal.
        If isButtressPanel() Or Not isInline() Then Exit Sub
        Dim other As PanelDims = IIf(pLeft(), mPacific.RightPanel(0), mPacific.LeftPanel(0))
        ' Only an inline first panel on the other side shares the opening, so only its width is
        ' taken off.
        If other IsNot Nothing AndAlso m3dPanel.isInline(other.pAngle) Then retWidth = other.pWidth
        ' Example: total 60, door 28, other side inline 10 gives 22, and the split link is
        ' disabled. Without that panel the result is 32 with splitting allowed. If the total is
        ' too small, the box is left as it was.
        If dbl(thisTotal) >= dbl(thisDoorW) + retWidth Then
            txtPW.Text = dbl(thisTotal) - dbl(thisDoorW) - retWidth
            lblSplit.Enabled = retWidth = 0
        End If
    End Sub

    Private Sub txtPW_DoubleClick(sender As Object, e As EventArgs) Handles txtPW.DoubleClick
        ' Double-clicking the width re-proposes it, undoing a typed value or an earlier split.
        setInlinePanelWidth()
        liveFeedback()
    End Sub

    ''' <summary>
    ''' The first panel starts at the unit height, on the right raised by the bottom level; later
    ''' panels start at the previous panel's far height.
    ''' </summary>
    Private Sub ShowDefault()
        If thisIndex = 0 Then
            Dim rise As Single
            ' Only the right side adds the bottom level. For example, if levVal gives 0.25 and the
            ' unit height is 72, the first right panel starts at 72.25.
            If thisLocation = iLoc.iRight Then rise = m3dPanel.levVal(thisLevB)
            If dbl(thisDoorH) = dbl(thisUnitH) Then
                txtPH.Text = dbl(thisDoorH) + rise
            Else
                txtPH.Text = dbl(thisUnitH) + rise
            End If
            setInlinePanelWidth()
        Else
            ' Later panels continue the line: their start height is the far height saved on the
            ' panel before.
            txtPH.Text = prevPH2()
        End If
        ' Each return starts at the first choice. When this changes the index,
        ' cmbReturn_SelectedIndexChanged sets the angle to 90.
        If Not isInline() Then cmbReturn.SelectedIndex = 0
        lblOutage.Visible = True
        ' The far height must be recomputed here because txtPH has just changed.
        adjustPanelHeight2()
    End Sub

    ''' <summary>
    ''' The far height is the height less the notch rises plus the level outages. A half panel's
    ''' own rise comes off txtPH in txtBH_LostFocus.
    ''' </summary>
    Private Sub adjustPanelHeight2()
        If isLevelPanel() Or isAngledWall() Then
            ' Level panels and angled walls have no rise: far height is height plus the one
            ' outage. For example, 80 with no outage stays 80.
            txtPH2.Text = dbl(txtPH.Text) + m3dPanel.levVal(lblLev.Text)
        ElseIf isButtressPanel() Then
            If isNotchPanel() Then
                ' Only the second rise is subtracted; the first has already come off txtPH in
                ' txtBH_LostFocus.
                txtPH2.Text = dbl(txtPH.Text) - dbl(txtBH2.Text) + m3dPanel.levVal(lblLev2.Text) + m3dPanel.levVal(lblLev3.Text)
            Else
                txtPH2.Text = dbl(txtPH.Text) + m3dPanel.levVal(lblLev2.Text)
            End If
        ElseIf isDoubleNotch() Then
            ' Example: height 80, rises 6 and 4, and outages of zero give a far height of 70.
            txtPH2.Text = dbl(txtPH.Text) - dbl(txtBH.Text) - dbl(txtBH2.Text) + m3dPanel.levVal(lblLev.Text) + m3dPanel.levVal(lblLev2.Text) + m3dPanel.levVal(lblLev3.Text)
        ElseIf isNotchPanel() Then
            txtPH2.Text = dbl(txtPH.Text) - dbl(txtBH.Text) + m3dPanel.levVal(lblLev.Text) + m3dPanel.levVal(lblLev2.Text)
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        thisPanel = Nothing
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' liveFeedback heads any error text with "ERRORS :". Messages in orange use "ATTENTION :",
        ' so they do not block Save.
        If InStr(txtHelp.Text, "ERROR") > 0 Then
            MsgBox("Please review the help feedback panel for issues needing attention.", MsgBoxStyle.Exclamation, "Correct Errors")
            Exit Sub
        End If
        If cmbPanels.SelectedIndex = -1 Then
            MsgBox("Select the Type of Panel.", MsgBoxStyle.Exclamation, "Add Panel")
            Exit Sub
        End If
        With thisPanel
            ' The values are written into the existing thisPanel instance that the caller reads
            ' after Close.
            .pLocation = thisLocation
            ' Only the sizes shown for the type are written; hidden boxes hold 0.
            If isAngledWall() Then
                .pType = panelTypes.AngledWall
            ElseIf isLevelPanel() Then
                .pType = panelTypes.LevelPanel
            ElseIf isButtressPanel() Then
                .pType = IIf(isNotchPanel(), panelTypes.ButtressNotchPanel, panelTypes.ButtressPanel)
            ElseIf isDoubleNotch() Then
                .pType = panelTypes.DoubleNotchPanel
            Else
                .pType = panelTypes.NotchedPanel
            End If
            .pWidth = dbl(txtPW.Text)
            .levelL1 = lblLev.Text
            .pSeat1 = dbl(txtBW.Text)
            .levelL2 = lblLev2.Text
            .pRise1 = dbl(txtBH.Text)
            .plumbR1 = lblPlm1.Text
            .pSeat2 = dbl(txtBW2.Text)
            .levelL3 = lblLev3.Text
            .pRise2 = dbl(txtBH2.Text)
            .plumbR2 = lblPlm2.Text
            .pHeight = dbl(txtPH.Text)
            .pHeight2 = dbl(txtPH2.Text)
            .uHeight = dbl(thisUnitH)
            .pName = cmbPanels.SelectedItem
            .pGlColor = thisGlass
            ' The deduction only applies when the panel is an angled wall and the box is ticked;
            ' for other types it is false even if the box was ticked earlier.
            .deductForAngledWall = isAngledWall() And ckDeduct.Checked
            ' tAngle is the running turn along this side: the turns before plus this one.
            .tAngle = mPacific.prevAngle(thisLocation, thisIndex) + thisAngel()
            If Not isInline() Then
                ' txtAngle is numeric here, since liveFeedback reports an error for a return
                ' otherwise. Index 2 marks a typed, adjustable angle.
                .pAngle = txtAngle.Text
                .pADJ = cmbReturn.SelectedIndex = 2
                .pStep = cmbStep.SelectedItem
            End If
        End With
        Me.Close()
    End Sub

    Private Function thisAngel() As Integer
        ' Inline adds no turn; a return turns 180 less its angle (reversed: mirrored).
        If isInline() Then Return 0
        ' Examples: 90 gives 90 and 135 gives 45. Reversed, ckReverse has already made the angle
        ' negative, so -90 gives -(180 - 90) = -90.
        Return IIf(ckReverse.Checked, -(180 + CInt(txtAngle.Text)), 180 - CInt(txtAngle.Text))
    End Function

    Private Sub Outage_Click(sender As Object, e As EventArgs) Handles lblLev.Click, lblLev2.Click, lblLev3.Click, lblPlm1.Click, lblPlm2.Click
        ' Side from the form Tag, H or V from the label Tag.
        frmOutage.HV = _Left(sender.Tag, 1)
        frmOutage.LR = _Left(Me.Tag, 1)
        frmOutage.val = sender.text
        ' The default frmOutage instance is shown modally and disposed after its value is read, so
        ' the next click gets a fresh form with fresh fields.
        frmOutage.ShowDialog()
        ' The label text is the stored outage: adjustPanelHeight2 and Save both read it back from
        ' the label.
        sender.text = frmOutage.val
        frmOutage.Dispose()
        adjustPanelHeight2()
        liveFeedback()
    End Sub

    Private Sub lblSplit_Click(sender As Object, e As EventArgs) Handles lblSplit.Click
        ' Halves the width once, for an inline panel on each side.
        txtPW.Text = RoundUp16(dbl(txtPW.Text) / 2)
        lblSplit.Enabled = False
    End Sub

    Private Sub link_MouseEnter(sender As Object, e As EventArgs) Handles lblSplit.MouseEnter, lblPlm2.MouseEnter, lblPlm1.MouseEnter, lblLev3.MouseEnter, lblLev2.MouseEnter, lblLev.MouseEnter
        ' Link labels are underlined and bold while the pointer is over them, so they read as
        ' clickable.
        sender.Font = hoverFont
    End Sub

    Private Sub link_MouseLeave(sender As Object, e As EventArgs) Handles lblSplit.MouseLeave, lblPlm2.MouseLeave, lblPlm1.MouseLeave, lblLev3.MouseLeave, lblLev2.MouseLeave, lblLev.MouseLeave
        sender.Font = plainFont
    End Sub

    ''' <summary>
    ''' Errors (red) block Save; messages (orange) do not. Range checks run once every box holds a
    ''' number.
    ''' </summary>
    Private Sub liveFeedback()
        Dim msg As String = "", err As String = ""
        ' Only the first non-numeric box is reported, in this order, and the range checks below
        ' wait until every box is numeric.
        If Not IsNumeric(txtPW.Text) Then
            err &= "! Enter Panel Width." & vbCrLf
        ElseIf Not IsNumeric(txtBW.Text) Then
            err &= "! Enter Buttress Width." & vbCrLf
        ElseIf Not IsNumeric(txtBH.Text) Then
            err &= "! Enter Buttress Height." & vbCrLf
        ElseIf Not IsNumeric(txtBW2.Text) Then
            err &= "! Enter 2nd Buttress Width." & vbCrLf
        ElseIf Not IsNumeric(txtBH2.Text) Then
            err &= "! Enter 2nd Buttress Height." & vbCrLf
        ElseIf Not isInline() And Not IsNumeric(txtAngle.Text) Then
            err &= "! Enter Adjustable Angle Dimension." & vbCrLf
        Else
            ' Enabled excludes the angled wall's fixed width of 1. A half panel, with no panel
            ' width shown, needs a seat of at least 2 1/2 instead.
            If txtPW.Visible And txtPW.Enabled And dbl(txtPW.Text) < 2.5 Then err &= "! Enter Panel Width greater than 2 1/2." & vbCrLf
            If Not txtPW.Visible And txtBW.Visible And dbl(txtBW.Text) < 2.5 Then err &= "! Enter Buttress Width greater than 2 1/2." & vbCrLf
            If txtPW.Visible And txtBW.Visible And dbl(txtBW.Text) < 0.5 Then err &= "! Enter Buttress Width greater than 1/2." & vbCrLf
            If txtPW.Visible And txtBW2.Visible And dbl(txtBW2.Text) < 0.5 Then err &= "! Enter Buttress Width2 greater than 1/2." & vbCrLf
            If txtBH.Visible And dbl(txtBH.Text) < 0.5 Then err &= "! Enter Buttress Height greater than 1/2." & vbCrLf
            If txtBH2.Visible And dbl(txtBH2.Text) < 0.5 Then err &= "! Enter Buttress height2 greater than 1/2." & vbCrLf
            ' A notched panel shows both the width and a seat, and its width must reach 3.
            If txtPW.Visible And txtBW.Visible And dbl(txtPW.Text) < 3 Then err &= "! Enter Panel Width greater than 3 for notch." & vbCrLf
            ' A half panel's ripped post takes an outage of 1/4 to 1 either way.
            If lblPlm1.Visible And Not txtPW.Visible And dblVOutage(lblPlm1.Text) <> 0 Then
                If Math.Abs(dblVOutage(lblPlm1.Text)) < 0.25 Then err &= "! Minimum outage for Ripped H-Post is 1/4""" & vbCrLf
                If Math.Abs(dblVOutage(lblPlm1.Text)) > 1 Then err &= "! Maximum outage for Ripped H-Post is 1""" & vbCrLf
            End If
            ' A width from 2 1/2 up to 3 is allowed but draws an orange message.
            If txtPW.Visible And txtPW.Enabled And isInline() And dbl(txtPW.Text) >= 2.5 And dbl(txtPW.Text) < 3 Then msg &= "! It is recommended to use filler metal for panels under 3""." & vbCrLf
            If frmReturn.Visible And Not isInline() Then
                ' The absolute value lets reversed angles such as -135 pass the 90 to 180 range.
                If Math.Abs(dbl(txtAngle.Text)) < 90 Or Math.Abs(dbl(txtAngle.Text)) > 180 Then err &= "! Enter Adjustable Angles between 90 and 180 deg." & vbCrLf
                ' Centerline effect of the metal stepover.
                If txtAngle.Text = "90" Or txtAngle.Text = "-90" Then
                    lblStep.Text = Frac(1.5 + dbl(cmbStep.Text))
                Else
                    lblStep.Text = Frac(0.875 + dbl(cmbStep.Text))
                End If
            End If
        End If
        ' Errors take precedence over messages. With neither, the box is just emptied.
        If Len(err) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERRORS : " & vbCrLf & err
        ElseIf Len(msg) > 0 Then
            txtHelp.ForeColor = Color.Orange
            txtHelp.Text = "ATTENTION : " & vbCrLf & msg
        Else
            txtHelp.Text = ""
        End If
    End Sub

    Private Sub txtBH_LostFocus(sender As Object, e As EventArgs) Handles txtBH.LostFocus
        ' Focus is held in the box until it holds a number.
        If Not IsNumeric(txtBH.Text) Then
            txtBH.Focus()
            Exit Sub
        End If
        ' Zero is skipped, so hidden boxes and the half return that takes its rise from the panel
        ' before are left untouched.
        If dbl(txtBH.Text) = 0 Then Exit Sub
        ' The rise comes off once: the box is then locked until the type changes.
        If isButtressPanel() Or isLevelPanel() Then txtPH.Text = dbl(txtPH.Text) - dbl(txtBH.Text)
        adjustPanelHeight2()
        txtBH.Enabled = False
    End Sub

    Private Sub txtBH2_LostFocus(sender As Object, e As EventArgs) Handles txtBH2.LostFocus
        ' Unlike the first rise, this one never changes txtPH; adjustPanelHeight2 subtracts it
        ' from the far height instead.
        If Not IsNumeric(txtBH2.Text) Then
            txtBH2.Focus()
            Exit Sub
        End If
        If dbl(txtBH2.Text) = 0 Then Exit Sub
        adjustPanelHeight2()
        ' The box stays locked until HideTextBoxes re-enables it on a type change.
        txtBH2.Enabled = False
    End Sub

    Private Sub cmbReturn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbReturn.SelectedIndexChanged
        ' Index 0 is 90°, index 1 is 135°, and index 2 lets the angle be typed.
        If cmbReturn.SelectedIndex = 0 Then txtAngle.Text = "90"
        If cmbReturn.SelectedIndex = 1 Then txtAngle.Text = "135"
        ' Not a number, so Save stays blocked until an angle is typed.
        If cmbReturn.SelectedIndex = 2 Then txtAngle.Text = "90-180"
        txtAngle.Enabled = cmbReturn.SelectedIndex = 2
        ' The step is only proposed where it is enabled: 1 for a 90° return, 0 otherwise.
        If cmbStep.Enabled Then cmbStep.SelectedItem = IIf(cmbReturn.SelectedIndex = 0, "1", "0")
        liveFeedback()
    End Sub

    Private Sub ckReverse_CheckedChanged(sender As Object, e As EventArgs) Handles ckReverse.CheckedChanged
        ' Only the sign follows the box. For example, 135 becomes -135 when ticked and back to 135
        ' when cleared; text that is not a number is left alone.
        If IsNumeric(txtAngle.Text) Then txtAngle.Text = IIf(ckReverse.Checked, -1, 1) * Math.Abs(CInt(txtAngle.Text))
        liveFeedback()
    End Sub

    Private Sub cmbStep_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStep.SelectedIndexChanged
        liveFeedback()
    End Sub

    Private Sub ckDeduct_CheckedChanged(sender As Object, e As EventArgs) Handles ckDeduct.CheckedChanged
        liveFeedback()
    End Sub

    Private Sub txtHelp_GotFocus(sender As Object, e As EventArgs) Handles txtHelp.GotFocus
        ' The help box passes focus on, so its text cannot be edited.
        SelectNextControl(ActiveControl, True, True, True, False)
    End Sub
End Class
