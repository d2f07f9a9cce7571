''' <summary>
''' Collects the dimensions of one shower panel on the left or right side of a door, or edits an
''' existing one, and returns them in thisPanel with saved set to True. The caller sets the public
''' fields first: side, position index, opening sizes, levels and glass, plus thisPanel and editMode
''' when editing. Load builds the type list from the previous panel on the same side, which is read
''' from the shared mPacific.LeftPanel or RightPanel arrays. Choosing a type picks a picture, shows
''' the matching boxes and fills default heights. Every key press re-runs liveFeedback, and Save
''' refuses while that shows errors. When editing, Save also shifts the heights and running angles
''' of every later panel on that side by however much this panel changed.
''' </summary>
Public Class frmGulfAddPanel
    ''' <summary>
    ''' Caller-supplied panel in edit mode; Load reads from it and Save writes into it. Cancel, or
    ''' saving with no type selected, sets it to Nothing.
    ''' </summary>
    Public thisPanel As New m3dPanel.PanelDims
    ''' <summary>
    ''' Side of the door. It chooses which mPacific array the previous-panel helpers read, and adds
    ''' the title and Tag suffix in Load.
    ''' </summary>
    Public thisLocation As m3dPanel.iLoc
    ''' <summary>
    ''' Position on this side, counting out from the door. Zero means the first panel; the helpers
    ''' below read the panel at thisIndex - 1.
    ''' </summary>
    Public thisIndex As Integer
    Public thisThick As Single
    ''' <summary>
    ''' Raw text values from the caller, converted with dbl where used. Total width and door width
    ''' size inline panels, door and unit height give the first panel's height, the two levels
    ''' adjust it on the right side, and the glass value is copied to pGlColor.
    ''' </summary>
    Public thisTotal, thisDoorW, thisDoorH, thisUnitH, thisLevB, thisLevT, thisGlass As String
    Public editMode, saved As Boolean
    ''' <summary>
    ''' Second height and angle as loaded in edit mode; Save compares against them to work out how
    ''' much to shift later panels.
    ''' </summary>
    Private oldPH2 As Single
    Private oldAng As Integer
    ''' <summary>
    ''' Shared font instances swapped onto the clickable labels on hover; both are released in the
    ''' Disposed handler.
    ''' </summary>
    Private hoverFont As New Font("Microsoft Sans Serif", 8, FontStyle.Bold Or FontStyle.Underline)
    Private plainFont As New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
    ''  copied from new eic dlg
    Private Sub frmaAdPanel_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        liveFeedback()
    End Sub

    Private Sub frmGulfAddPanel_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        hoverFont.Dispose()
        plainFont.Dispose()
    End Sub

    Private Sub frmaAdPanel_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' KeyDown and KeyUp both refresh feedback, so it is refreshed twice per key. Enter moves to
        ' the next control on KeyDown only and is suppressed.
        If e.KeyCode = Keys.Enter Then
            ' Arguments are forward, tab stops only, nested and no wrap, so Enter on the last tab
            ' stop leaves focus where it is.
            SelectNextControl(ActiveControl, True, True, True, False)
            liveFeedback()
            ' Stops the Enter keystroke from also reaching the focused control.
            e.SuppressKeyPress = True
        Else
            liveFeedback()
        End If
    End Sub

    Private Sub frmAddPanel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text += IIf(thisLocation = m3dPanel.iLoc.iLeft, " (Left)", " (Right)")
        ' Outage_Click passes the first character of this Tag to frmOutage as its side value.
        Me.Tag += IIf(thisLocation = m3dPanel.iLoc.iLeft, "L", "R")
        ' Default step of the first entry; setCmbReturn may override it in edit mode.
        cmbStep.SelectedIndex = 0
        fillPanelCombo()
        If editMode Then
            ' Setting SelectedItem raises cmbPanels_SelectedIndexChanged, which resets every box
            ' to placeholders and default heights, so the stored values must be copied in after
            ' this line.
            cmbPanels.SelectedItem = thisPanel.pName
            cmbPanels.Enabled = False
            txtPW.Text = thisPanel.pWidth
            lblLev.Text = thisPanel.levelL1
            txtBW.Text = thisPanel.pSeat1
            lblLev2.Text = thisPanel.levelL2
            txtBH.Text = thisPanel.pRise1
            lblPlm1.Text = thisPanel.plumbR1
            txtBW2.Text = thisPanel.pSeat2
            lblLev3.Text = thisPanel.levelL3
            txtBH2.Text = thisPanel.pRise2
            lblPlm2.Text = thisPanel.plumbR2
            txtPH.Text = thisPanel.pHeight
            txtPH2.Text = thisPanel.pHeight2
            ' Selecting a return option raises cmbReturn_SelectedIndexChanged, which overwrites
            ' txtAngle with a preset; setCmbReturn then writes the real stored angle back over it.
            setCmbReturn()
            oldPH2 = thisPanel.pHeight2
            oldAng = thisPanel.pAngle
        End If
        ' Runs validation once so the help box matches the initial state of the form.
        liveFeedback()
    End Sub

    ''' <summary>
    ''' Maps a stored angle back to the return option. A magnitude of 90 or 135 with pADJ False
    ''' picks the fixed entries; anything else is adjustable. For example, pAngle -135 with pADJ
    ''' False gives index 1, txtAngle "-135" and Reverse checked.
    ''' </summary>
    Private Sub setCmbReturn()
        Dim absAngle As Integer
        absAngle = Math.Abs(thisPanel.pAngle)
        If absAngle = 90 And thisPanel.pADJ = False Then
            cmbReturn.SelectedIndex = 0
        ElseIf absAngle = 135 And thisPanel.pADJ = False Then
            cmbReturn.SelectedIndex = 1
        Else
            cmbReturn.SelectedIndex = 2
        End If
        txtAngle.Text = thisPanel.pAngle
        ckReverse.Checked = dbl(thisPanel.pAngle) < 0
        ' For half panels this re-enables the step list under the same conditions
        ' ShowButtressTextBoxes uses: first panel, previous panel full-height and not notched, or
        ' a "2nd" panel name.
        If isButtressPanel() Then
            If thisIndex = 0 Then
                cmbStep.SelectedItem = thisPanel.pStep.ToString
                cmbStep.Enabled = True
            ElseIf thisIndex > 0 And m3dPanel.isFullheightPanel(prevPType) And Not m3dPanel.isNotchPanel(prevPType) Then
                cmbStep.SelectedItem = thisPanel.pStep.ToString
                cmbStep.Enabled = True
            ElseIf is2ndButtressPanel() Then
                cmbStep.SelectedItem = thisPanel.pStep.ToString
                cmbStep.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The first panel may be any of eight variants. Later panels may only be returns, limited by
    ''' the previous panel's type. If the previous type passes neither test, the list stays empty.
    ''' </summary>
    Private Sub fillPanelCombo()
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
            Else
                ' After a full-height, un-notched panel, a full, notch or double-notch return may
                ' follow.
                If m3dPanel.isFullheightPanel(prevPType) And Not m3dPanel.isNotchPanel(prevPType) Then
                    .Add("Full Panel - Return")
                    .Add("Notch Panel - Return")
                    .Add("Double Notch - Return")
                End If
                ' After a half or notch panel, only a half return may follow.
                If m3dPanel.isButtressPanel(prevPType) Or m3dPanel.isNotchPanel(prevPType) Then
                    .Add("Half Panel - Return")
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Order matters: setPicture sets visibility and placeholders first, then ShowDefault fills the
    ''' heights for the boxes now shown.
    ''' </summary>
    Private Sub cmbPanels_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPanels.SelectedIndexChanged
        ''  Set the picture to be displayed to pic
        setPicture()
        ''  show default dimension values
        ShowDefault()
        liveFeedback()
    End Sub

    ''' <summary>
    ''' The level test runs first, so every "Full" entry uses the level picture on either side; the
    ''' remaining names choose a left or right picture by half, notch and double keywords.
    ''' </summary>
    Public Sub setPicture()
        ''  hide all dimension text boxes and labels
        HideTextBoxes()
        If isLevelPanel() Then
            Image1.Image = My.Resources.LevelPanel
            ''  show level dimension text boxes and labels
            ShowLevelTextBoxes()
        ElseIf thisLocation = m3dPanel.iLoc.iRight Then
            ''  right end
            If isButtressPanel() Then
                If isNotchPanel() Then
                    Image1.Image = My.Resources.RightHalfNotchPanel
                    ''  show buttressNotch dimension text boxes and labels
                    ShowButtressNotchTextBoxes()
                Else
                    Image1.Image = My.Resources.RightHalfPanel
                    ''  show buttress dimension text boxes and labels
                    ShowButtressTextBoxes()
                End If
            Else
                If isNotchPanel() Then
                    If isDoubleNotch() Then
                        Image1.Image = My.Resources.RightDblNotchPanel
                        ''  show double notch dimension text boxes and labels
                        ShowDoubleNotchedTextBoxes()
                    Else
                        Image1.Image = My.Resources.RightNotchPanel
                        ''  show notch dimension text boxes and labels
                        ShowNotchedTextBoxes()
                    End If
                End If
            End If
        ElseIf thisLocation = m3dPanel.iLoc.iLeft Then
            ''  left end
            If isButtressPanel() Then
                If isNotchPanel() Then
                    Image1.Image = My.Resources.LeftHalfNotchPanel
                    ''  show buttressNotch dimension text boxes and labels
                    ShowButtressNotchTextBoxes()
                Else
                    Image1.Image = My.Resources.LeftHalfPanel
                    ''  show buttress dimension text boxes and labels
                    ShowButtressTextBoxes()
                End If
            Else
                If isNotchPanel() Then
                    If isDoubleNotch() Then
                        Image1.Image = My.Resources.LeftDblNotchPanel
                        ''  show double notch dimension text boxes and labels
                        ShowDoubleNotchedTextBoxes()
                    Else
                        Image1.Image = My.Resources.LeftNotchPanel
                        ''  show notch dimension text boxes and labels
                        ShowNotchedTextBoxes()
                    End If
                End If
            End If
        End If
        ' Both height boxes are shown whatever type is chosen.
        lblPH.Visible = True
        txtPH.Visible = True
        lblPH2.Visible = True
        txtPH2.Visible = True
    End Sub

    ''' <summary>
    ''' Every dimension box is reset to "0" and re-enabled. Hidden boxes therefore still pass the
    ''' IsNumeric checks in liveFeedback and save as zero. Boxes disabled by the LostFocus handlers
    ''' also become editable again here.
    ''' </summary>
    Private Sub HideTextBoxes()
        lblSplit.Visible = False
        lblPW.Visible = False
        txtPW.Visible = False
        txtPW.Text = "0"
        txtPW.Enabled = True
        lblLev.Visible = False
        lblBW.Visible = False
        txtBW.Visible = False
        txtBW.Text = "0"
        txtBW.Enabled = True
        lblLev2.Visible = False
        lblBH.Visible = False
        txtBH.Visible = False
        txtBH.Text = "0"
        txtBH.Enabled = True
        lblPlm1.Visible = False
        lblBW2.Visible = False
        txtBW2.Visible = False
        txtBW2.Text = "0"
        txtBW2.Enabled = True
        lblLev3.Visible = False
        lblBH2.Visible = False
        txtBH2.Visible = False
        txtBH2.Text = "0"
        txtBH2.Enabled = True
        lblPlm2.Visible = False
        ' The return frame also shows when nothing is selected, because isInline is then False.
        lblReturn.Visible = Not isInline()
        frmReturn.Visible = Not isInline()
        ''  step cmb is to be disabled
        cmbStep.Enabled = False
    End Sub

    Private Sub ShowLevelTextBoxes()
        ' Splitting is offered only when adding an inline panel.
        lblSplit.Visible = isInline() And Not editMode
        lblPW.Visible = True
        txtPW.Visible = True
        ' Visible boxes get a letter placeholder matching the picture; a letter fails IsNumeric,
        ' so the user has to type a value before saving.
        txtPW.Text = "A"
        lblLev.Visible = True
        lblLev.Visible = False
    End Sub

    Private Sub ShowButtressTextBoxes()
        lblBW.Visible = True
        txtBW.Visible = True
        txtBW.Text = "A"
        lblLev2.Visible = True
        lblBH.Visible = True
        txtBH.Visible = True
        txtBH.Text = "B"
        ' For a later return half panel, the height is hidden and held at zero. It is shown again,
        ' with the step list enabled, only for a "2nd" panel or after a full-height, un-notched
        ' panel.
        If (thisIndex > 0 And Not isInline()) Then
            txtBH.Text = 0
            txtBH.Visible = False
            lblBH.Visible = False
            lblPlm1.Visible = False
            ''  if curent panel is 2nd buttress height visible until 2nd buttress height is entered
            If is2ndButtressPanel() Then
                lblBH.Visible = True
                txtBH.Visible = True
                txtBH.Text = "B"
                ''   step comboBox is only available for previous full panel BH
                cmbStep.Enabled = True
            ElseIf m3dPanel.isFullheightPanel(prevPType) And Not m3dPanel.isNotchPanel(prevPType) Then
                lblBH.Visible = True
                txtBH.Visible = True
                txtBH.Text = "B"
                ''   step comboBox is only available for previous full panel BH
                cmbStep.Enabled = True
            End If
        ElseIf thisIndex = 0 And Not isInline() Then
            ''   step comboBox is only available for 1st full panel return
            cmbStep.Enabled = True
        End If
    End Sub

    Private Sub ShowButtressNotchTextBoxes()
        lblBW.Visible = True
        txtBW.Visible = True
        txtBW.Text = "A"
        lblLev2.Visible = True
        ' The first rise is shown only when the previous panel is full-height and not notched;
        ' otherwise it keeps the "0" set by HideTextBoxes.
        If (m3dPanel.isFullheightPanel(prevPType) And Not m3dPanel.isNotchPanel(prevPType)) Then
            lblBH.Visible = True
            txtBH.Visible = True
            txtBH.Text = "B"
        End If
        lblBW2.Visible = True
        txtBW2.Visible = True
        txtBW2.Text = "C"
        lblLev3.Visible = True
        lblBH2.Visible = True
        txtBH2.Visible = True
        txtBH2.Text = "D"
        lblPlm2.Visible = True
    End Sub

    ''' <summary>
    ''' A notched panel has a width (A), a notch height (B) and a notch width (C), each with its
    ''' level or plumb label.
    ''' </summary>
    Private Sub ShowNotchedTextBoxes()
        lblSplit.Visible = isInline() And Not editMode
        lblPW.Visible = True
        txtPW.Visible = True
        txtPW.Text = "A"
        lblLev.Visible = True
        lblBW.Visible = True
        txtBW.Visible = True
        txtBW.Text = "C"
        lblLev2.Visible = True
        lblBH.Visible = True
        txtBH.Visible = True
        txtBH.Text = "B"
        lblPlm1.Visible = True
        lblLev.Visible = False
    End Sub

    ''' <summary>
    ''' Extends the notched layout with a second notch width (E) and height (D).
    ''' </summary>
    Private Sub ShowDoubleNotchedTextBoxes()
        lblSplit.Visible = isInline() And Not editMode
        lblPW.Visible = True
        txtPW.Visible = True
        txtPW.Text = "A"
        lblLev.Visible = True
        lblBW.Visible = True
        txtBW.Visible = True
        txtBW.Text = "C"
        lblLev2.Visible = True
        lblBH.Visible = True
        txtBH.Visible = True
        txtBH.Text = "B"
        lblPlm1.Visible = True
        lblBW2.Visible = True
        txtBW2.Visible = True
        txtBW2.Text = "E"
        lblLev3.Visible = True
        lblBH2.Visible = True
        txtBH2.Visible = True
        txtBH2.Text = "D"
        lblPlm2.Visible = True
        lblLev.Visible = False
    End Sub

    ''' <summary>
    ''' These type tests match substrings of the selected item's text, so renaming a combo entry
    ''' changes how it is classified. With nothing selected, InStr returns 0 and every test is
    ''' False.
    ''' </summary>
    Private Function isInline() As Boolean
        isInline = (InStr(cmbPanels.SelectedItem, "Inline") > 0)
    End Function

    Private Function isNotchPanel() As Boolean
        isNotchPanel = (InStr(cmbPanels.SelectedItem, "Notch") > 0)
    End Function

    Private Function isDoubleNotch() As Boolean
        isDoubleNotch = (InStr(cmbPanels.SelectedItem, "Double") > 0)
    End Function

    Private Function isButtressPanel() As Boolean
        isButtressPanel = (InStr(cmbPanels.SelectedItem, "Half") > 0)
    End Function

    Private Function is2ndButtressPanel() As Boolean
        is2ndButtressPanel = (InStr(cmbPanels.SelectedItem, "2nd") > 0)
    End Function

    Private Function isLevelPanel() As Boolean
        ' "Full" entries count as level panels.
        isLevelPanel = (InStr(cmbPanels.SelectedItem, "Full") > 0)
    End Function

    ''  previous panel properties
    Private Function pLeft() As Boolean
        pLeft = (thisLocation = m3dPanel.iLoc.iLeft)
    End Function

    ''' <summary>
    ''' Index of the previous panel on this side, or -1 for the first panel. Each helper below then
    ''' returns 0, or Door for the type.
    ''' </summary>
    Private Function pI() As Integer
        pI = thisIndex - 1
    End Function

    ''' <summary>
    ''' The previous panel's second height becomes the starting height of the next panel in
    ''' ShowDefault.
    ''' </summary>
    Private Function prevPH2() As Single
        If pI() = -1 Then
            prevPH2 = 0
        Else
            If pLeft() Then
                prevPH2 = mPacific.LeftPanel(pI()).pHeight2
            Else
                prevPH2 = mPacific.RightPanel(pI()).pHeight2
            End If
        End If
    End Function

    Private Function prevBH() As Single
        If pI() = -1 Then
            prevBH = 0
        Else
            If pLeft() Then
                prevBH = mPacific.LeftPanel(pI()).pRise1
            Else
                prevBH = mPacific.RightPanel(pI()).pRise1
            End If
        End If
    End Function

    Private Function prevBH2() As Single
        If pI() = -1 Then
            prevBH2 = 0
        Else
            If pLeft() Then
                prevBH2 = mPacific.LeftPanel(pI()).pRise2
            Else
                prevBH2 = mPacific.RightPanel(pI()).pRise2
            End If
        End If
    End Function

    Private Function prevPType() As m3dPanel.panelTypes
        If pI() = -1 Then
            prevPType = m3dPanel.panelTypes.Door
        Else
            If pLeft() Then
                prevPType = mPacific.LeftPanel(pI()).pType
            Else
                prevPType = mPacific.RightPanel(pI()).pType
            End If
        End If
    End Function

    ''' <summary>
    ''' Applies only to inline, non-half panels. The width is the total opening minus the door,
    ''' minus the opposite side's first panel when that panel is inline. Example: total 48, door 30,
    ''' opposite inline width 10 gives 8 and disables split. With no inline panel opposite, the
    ''' width is 18 and split stays enabled. A total smaller than the sum leaves the box unchanged.
    ''' </summary>
    Private Sub setInlinePanelWidth()
        Dim retWidth As Single
        If Not (isButtressPanel() Or Not isInline()) Then
            If thisLocation = m3dPanel.iLoc.iLeft And Not mPacific.RightPanel(0) Is Nothing Then
                If m3dPanel.isInline(mPacific.RightPanel(0).pAngle) Then
                    retWidth = (mPacific.RightPanel(0).pWidth)
                End If
            ElseIf thisLocation = m3dPanel.iLoc.iRight And Not mPacific.LeftPanel(0) Is Nothing Then
                If m3dPanel.isInline(mPacific.LeftPanel(0).pAngle) Then
                    retWidth = (mPacific.LeftPanel(0).pWidth)
                End If
            End If
            If dbl(thisTotal) >= dbl(thisDoorW) + retWidth Then
                txtPW.Text = dbl(thisTotal) - dbl(thisDoorW) - retWidth
                lblSplit.Enabled = retWidth = 0
            End If
        End If
    End Sub

    Private Sub txtPW_DoubleClick(sender As Object, e As EventArgs) Handles txtPW.DoubleClick
        setInlinePanelWidth()
    End Sub

    ''' <summary>
    ''' For the first panel, the height is the door height when it equals the unit height, otherwise
    ''' the unit height. On the right side it also gets the difference between levVal of the bottom
    ''' and top levels. A later panel starts at the previous panel's second height.
    ''' </summary>
    Private Sub ShowDefault()
        Dim thick As Single
        If thisIndex = 0 Then
            If thisLocation = m3dPanel.iLoc.iRight Then
                thick = m3dPanel.levVal(thisLevB) - m3dPanel.levVal(thisLevT)
            End If
            If dbl(thisDoorH) = dbl(thisUnitH) Then
                txtPH.Text = dbl(thisDoorH) + thick
            Else
                txtPH.Text = dbl(thisUnitH) + thick
            End If
            setInlinePanelWidth()
        End If
        If thisIndex > 0 Then
            txtPH.Text = prevPH2()
        End If
        If Not isInline() Then
            ' Return types reset to the square option, whose handler sets txtAngle to "90".
            cmbReturn.SelectedIndex = 0
        End If
        lblOutage.Visible = True
        adjustPanelHeight2()
    End Sub

    ''' <summary>
    ''' The second height is the first height, minus each visible rise, plus levVal of the level and
    ''' plumb labels that belong to the type. Example: a notched panel with height 80 and rise 20
    ''' gives 60 plus levVal of lblLev and lblLev2. With no type selected, the box is left as it is.
    ''' </summary>
    Private Sub adjustPanelHeight2()
        If isLevelPanel() Then
            txtPH2.Text = dbl(txtPH.Text) + m3dPanel.levVal(lblLev.Text)
        ElseIf isButtressPanel() Then
            If isNotchPanel() Then
                txtPH2.Text = dbl(txtPH.Text) - dbl(txtBH2.Text) + m3dPanel.levVal(lblLev2.Text) + m3dPanel.levVal(lblLev3.Text)
            Else
                txtPH2.Text = dbl(txtPH.Text) + m3dPanel.levVal(lblLev2.Text)
            End If
        ElseIf isNotchPanel() Then
            If isDoubleNotch() Then
                txtPH2.Text = dbl(txtPH.Text) - dbl(txtBH.Text) - dbl(txtBH2.Text) + m3dPanel.levVal(lblLev.Text) + m3dPanel.levVal(lblLev2.Text) + m3dPanel.levVal(lblLev3.Text)
            Else
                txtPH2.Text = dbl(txtPH.Text) - dbl(txtBH.Text) + m3dPanel.levVal(lblLev.Text) + m3dPanel.levVal(lblLev2.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' "Level" gives 0. Any other text gives Decm of its first five characters, negated when the
    ''' text ends in "rise".
    ''' </summary>
    Private Function dblLevel(value As String) As Single
        dblLevel = 0
        Select Case value
            Case "Level"
                dblLevel = 0
            Case Else
                dblLevel = Decm(_Left(value, 5))
        End Select
        If _Right(value, 4) = "rise" Then
            dblLevel *= -1
        End If
    End Function

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Leaves thisPanel Nothing so the caller can tell that nothing was saved.
        saved = False
        thisPanel = Nothing
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' liveFeedback puts "ERRORS" at the head of txtHelp whenever any check fails, so this
        ' blocks saving until every check passes.
        If InStr(txtHelp.Text, "ERROR") > 0 Then
            MsgBox("Please review the help feedback panel for issues needing attention.", MsgBoxStyle.Exclamation, "Correct Errors")
            Exit Sub
        End If
        ' With no type selected, thisPanel is cleared but the form stays open and saved is
        ' unchanged.
        If cmbPanels.SelectedIndex = -1 Then
            thisPanel = Nothing
        Else
            If isLevelPanel() Then
                With thisPanel
                    .pLocation = thisLocation
                    .pType = m3dPanel.panelTypes.LevelPanel
                    .pWidth = txtPW.Text
                    .levelL1 = lblLev.Text
                End With
            Else
                If isButtressPanel() Then
                    If isNotchPanel() Then
                        ''  left or right nb panel here
                        With thisPanel
                            .pLocation = thisLocation
                            .pType = m3dPanel.panelTypes.ButtressNotchPanel
                            .pRise1 = txtBH.Text
                            .plumbR1 = lblPlm1.Text
                            .pSeat1 = txtBW.Text
                            .levelL2 = lblLev2.Text
                            .pRise2 = txtBH2.Text
                            .plumbR2 = lblPlm2.Text
                            .pSeat2 = txtBW2.Text
                            .levelL3 = lblLev3.Text
                        End With
                    Else
                        ''  left or right buttress panel here
                        With thisPanel
                            .pLocation = thisLocation
                            .pType = m3dPanel.panelTypes.ButtressPanel
                            .pSeat1 = txtBW.Text
                            .levelL2 = lblLev2.Text
                            .pRise1 = txtBH.Text
                            .plumbR1 = lblPlm1.Text
                        End With
                    End If
                Else
                    If isNotchPanel() Then
                        If isDoubleNotch() Then
                            With thisPanel
                                .pLocation = thisLocation
                                .pType = m3dPanel.panelTypes.DoubleNotchPanel
                                .pWidth = txtPW.Text
                                .levelL1 = lblLev.Text
                                .pRise1 = txtBH.Text
                                .plumbR1 = lblPlm1.Text
                                .pSeat1 = txtBW.Text
                                .levelL2 = lblLev2.Text
                                .pRise2 = txtBH2.Text
                                .plumbR2 = lblPlm2.Text
                                .pSeat2 = txtBW2.Text
                                .levelL3 = lblLev3.Text
                            End With
                        Else
                            With thisPanel
                                .pLocation = thisLocation
                                .pType = m3dPanel.panelTypes.NotchedPanel
                                .pWidth = txtPW.Text
                                .levelL1 = lblLev.Text
                                .pRise1 = txtBH.Text
                                .plumbR1 = lblPlm1.Text
                                .pSeat1 = txtBW.Text
                                .levelL2 = lblLev2.Text
                            End With
                        End If
                    End If
                End If
            End If
            ' Fields common to all types are written after the type-specific ones.
            With thisPanel
                .pHeight = txtPH.Text
                .pHeight2 = txtPH2.Text
                .uHeight = dbl(thisUnitH)
                .pName = cmbPanels.SelectedItem
                .pGlColor = thisGlass
                ' The running angle is the angle accumulated by the earlier panels on this side
                ' plus this panel's turn from thisAngel.
                .tAngle = mPacific.prevAngle(thisLocation, thisIndex) + thisAngel()
                ' Angle, adjustable flag and step are written only for return types; inline panels
                ' keep whatever thisPanel already held.
                If Not isInline() Then
                    .pAngle = txtAngle.Text
                    .pADJ = (cmbReturn.SelectedIndex = 2)
                    .pStep = cmbStep.SelectedItem
                End If
            End With
            If editMode Then
                AdjustNextPanelHeights()
                AdjustNextPanelAngles()
            End If
            saved = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' An inline panel adds no turn. A return adds 180 minus the angle, or its negative when
    ''' reversed. Example: 90 gives 90, 135 gives 45, and reversed "-90" gives -(180 - 90) = -90.
    ''' </summary>
    Private Function thisAngel() As Integer
        If isInline() Then
            thisAngel = 0
        Else
            thisAngel = IIf(ckReverse.Checked, -(180 + CInt(txtAngle.Text)), 180 - CInt(txtAngle.Text))
        End If
    End Function

    ''' <summary>
    ''' Adds the change in this panel's second height to both heights of each later panel on the
    ''' same side, skipping empty slots. Example: old 60, new 62 gives delta 2, so a following panel
    ''' at 60/58 becomes 62/60.
    ''' </summary>
    Private Sub AdjustNextPanelHeights()
        ''  we now have the new panel height 2
        Dim i, ht As Integer
        Dim delta As Single
        delta = thisPanel.pHeight2 - oldPH2
        If delta <> 0 Then
            ht = thisIndex + 1
            For i = ht To UBound(mPacific.LeftPanel)
                If pLeft() Then
                    If Not mPacific.LeftPanel(i) Is Nothing Then
                        mPacific.LeftPanel(i).pHeight += delta
                        mPacific.LeftPanel(i).pHeight2 += delta
                    End If
                Else
                    If Not mPacific.RightPanel(i) Is Nothing Then
                        mPacific.RightPanel(i).pHeight += delta
                        mPacific.RightPanel(i).pHeight2 += delta
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The running angle of later panels moves opposite to the change in pAngle. Example: 90
    ''' becomes 120, so delta is 30 and thisAngel drops from 90 to 60; each later tAngle is
    ''' therefore reduced by 30.
    ''' </summary>
    Private Sub AdjustNextPanelAngles()
        Dim i, ht As Integer
        Dim delta As Single
        delta = CInt(thisPanel.pAngle - oldAng)
        If delta <> 0 Then
            ht = thisIndex + 1
            For i = ht To UBound(mPacific.LeftPanel)
                If pLeft() Then
                    If Not mPacific.LeftPanel(i) Is Nothing Then
                        mPacific.LeftPanel(i).tAngle -= delta
                    End If
                Else
                    If Not mPacific.RightPanel(i) Is Nothing Then
                        mPacific.RightPanel(i).tAngle -= delta
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Shared by the level and plumb labels. It passes the first character of the label's Tag and
    ''' of the form's Tag to frmOutage, shows it modally and copies its value back into the label.
    ''' Because those labels feed adjustPanelHeight2, the second height is then recomputed.
    ''' </summary>
    Private Sub Outage_Click(sender As Object, e As EventArgs) Handles lblLev.Click, lblLev2.Click, lblLev3.Click, lblPlm1.Click, lblPlm2.Click
        Dim HV, LR As String
        LR = _Left(Me.Tag, 1)
        HV = _Left(sender.Tag, 1)
        frmOutage.HV = HV
        frmOutage.LR = LR
        frmOutage.val = sender.text
        frmOutage.ShowDialog()
        sender.text = frmOutage.val
        ' frmOutage is used as a default instance, so after Dispose the next access creates a
        ' fresh form.
        frmOutage.Dispose()
        adjustPanelHeight2()
        liveFeedback()
    End Sub

    Private Sub lblSplit_Click(sender As Object, e As EventArgs) Handles lblSplit.Click
        ' Halves the width through RoundUp16 and disables split, so it can halve only once until
        ' setInlinePanelWidth runs again.
        txtPW.Text = RoundUp16(dbl(txtPW.Text) / 2)
        lblSplit.Enabled = False
    End Sub


    Private Sub lblSplit_MouseHover(sender As Object, e As EventArgs) Handles lblSplit.MouseEnter, lblPlm2.MouseEnter, lblPlm1.MouseEnter, lblLev3.MouseEnter, lblLev2.MouseEnter, lblLev.MouseEnter
        sender.Font = hoverFont
    End Sub

    Private Sub lblSplit_MouseLeave(sender As Object, e As EventArgs) Handles lblSplit.MouseLeave, lblPlm2.MouseLeave, lblPlm1.MouseLeave, lblLev3.MouseLeave, lblLev2.MouseLeave, lblLev2.MouseLeave, lblLev.MouseLeave
        sender.Font = plainFont
    End Sub

    ''' <summary>
    ''' The ElseIf chain reports only the first box that is not numeric, such as an unfilled letter
    ''' placeholder. Range checks run only once every box is numeric. Text-to-number comparisons
    ''' rely on Visual Basic converting the text.
    ''' </summary>
    Private Sub liveFeedback()
        Dim msg, err As String

        msg = ""
        err = ""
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
            ' Which boxes are visible selects the rules. A width box means a level or notch type,
            ' which needs a width of at least 2.5, or 3 when a notch width is also shown. Half
            ' types have no width box and need a buttress width of at least 2.5.
            If txtPW.Visible And txtPW.Text < 2.5 Then
                err &= "! Enter Panel Width greater than 2 1/2." & vbCrLf
            End If
            If Not txtPW.Visible And txtBW.Visible And txtBW.Text < 2.5 Then
                err &= "! Enter Buttress Width greater than 2 1/2." & vbCrLf
            End If
            If txtPW.Visible And txtBW.Visible And txtBW.Text < 0.5 Then
                err &= "! Enter Buttress Width greater than 1/2." & vbCrLf
            End If
            If txtPW.Visible And txtBW2.Visible And txtBW2.Text < 0.5 Then
                err &= "! Enter Buttress Width2 greater than 1/2." & vbCrLf
            End If
            If txtBH.Visible And txtBH.Text < 0.5 Then
                err &= "! Enter Buttress Height greater than 1/2." & vbCrLf
            End If
            If txtBH2.Visible And txtBH2.Text < 0.5 Then
                err &= "! Enter Buttress height2 greater than 1/2." & vbCrLf
            End If
            If txtPW.Visible And txtBW.Visible And txtPW.Text < 3 Then
                err &= "! Enter Panel Width greater than 3 for notch." & vbCrLf
            End If
            ' For half types, a non-zero plumb outage, as read by dblVOutage, must have a
            ' magnitude between 0.25 and 1.
            If lblPlm1.Visible And Not txtPW.Visible And dblVOutage(lblPlm1.Text) <> 0 Then
                If Math.Abs(dblVOutage(lblPlm1.Text)) < 0.25 Then
                    err &= "! Minimum outage for Ripped H-Post is 1/4""" & vbCrLf
                End If
                If Math.Abs(dblVOutage(lblPlm1.Text)) > 1 Then
                    err &= "! Maximum outage for Ripped H-Post is 1""" & vbCrLf
                End If
            End If
            If frmReturn.Visible Then
                If Not isInline() Then
                    ' The "90-180" placeholder already fails IsNumeric above, so an adjustable
                    ' return forces the user to type an angle.
                    If Not (Math.Abs(dbl(txtAngle.Text)) >= 90 And Math.Abs(dbl(txtAngle.Text)) <= 180) Then
                        err &= "! Enter Adjustable Angles between 90 and 180 deg." & vbCrLf
                    End If
                End If
                ' The step shown is the chosen step plus 1.5 for a square return, or plus 0.875
                ' for any other angle, formatted by Frac. Only the exact texts "90" and "-90"
                ' count as square.
                If txtAngle.Text = "90" Or txtAngle.Text = "-90" Then
                    lblStep.Text = Frac(1.5 + dbl(cmbStep.Text))
                Else
                    lblStep.Text = Frac(0.875 + dbl(cmbStep.Text))
                End If
            End If
        End If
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

    ''' <summary>
    ''' A non-numeric entry keeps focus here and zero is ignored. Otherwise the rise is taken off
    ''' the heights and the box is disabled, so leaving it again cannot subtract twice. In edit mode
    ''' the heights are rebuilt from the unit height or the previous panel's second height, so
    ''' re-entering a rise does not compound. Example: a new half panel at 80/80 with a rise of 10
    ''' becomes 70/70.
    ''' </summary>
    Private Sub txtBH_LostFocus(sender As Object, e As EventArgs) Handles txtBH.LostFocus
        If Not IsNumeric(txtBH.Text) Then
            txtBH.Focus()
        ElseIf txtBH.Text = 0 Then
            Exit Sub
        Else
            If Not editMode Then
                If isButtressPanel() Or isLevelPanel() Then
                    txtPH.Text = dbl(txtPH.Text) - dbl(txtBH.Text)
                    txtPH2.Text = dbl(txtPH2.Text) - dbl(txtBH.Text)
                Else
                    ''  check for buttress height
                    txtPH2.Text = dbl(txtPH2.Text) - dbl(txtBH.Text)
                End If
            Else
                If (isButtressPanel() Or isLevelPanel()) And Not is2ndButtressPanel() Then
                    txtPH.Text = dbl(thisUnitH) - dbl(txtBH.Text)
                    txtPH2.Text = dbl(thisUnitH) - dbl(txtBH.Text)
                ElseIf is2ndButtressPanel() Then
                    txtPH.Text = dbl(prevPH2()) - dbl(txtBH.Text)
                    txtPH2.Text = dbl(prevPH2()) - dbl(txtBH.Text)
                Else
                    txtPH2.Text = dbl(thisUnitH) - dbl(txtBH.Text)
                End If
            End If
            ' Recomputes the second height from the updated first height and the outage labels.
            adjustPanelHeight2()
            txtBH.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the second rise. A new panel subtracts it from the current second height;
    ''' edit mode rebuilds from the unit height minus both rises.
    ''' </summary>
    Private Sub txtBH2_LostFocus(sender As Object, e As EventArgs) Handles txtBH2.LostFocus
        If Not IsNumeric(txtBH2.Text) Then
            txtBH2.Focus()
        ElseIf txtBH2.Text = 0 Then
            Exit Sub
        Else
            If Not editMode Then
                txtPH2.Text = txtPH2.Text - dbl(txtBH2.Text)
            Else
                txtPH2.Text = dbl(thisUnitH) - dbl(txtBH.Text) - dbl(txtBH2.Text)
            End If
            adjustPanelHeight2()
            txtBH2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Index 0 is a square 90 return, 1 is 135, and 2 is adjustable. Only the adjustable option
    ''' unlocks typing an angle, and only the square option allows a step; otherwise the step is
    ''' reset to "0".
    ''' </summary>
    Private Sub cmbReturn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbReturn.SelectedIndexChanged
        If cmbReturn.SelectedIndex = 0 Then
            txtAngle.Text = "90"
        End If
        If cmbReturn.SelectedIndex = 1 Then
            txtAngle.Text = "135"
        End If
        If cmbReturn.SelectedIndex = 2 Then
            txtAngle.Text = "90-180"
        End If
        txtAngle.Enabled = (cmbReturn.SelectedIndex = 2)
        ''  step cmb is to be disabled
        cmbStep.Enabled = (cmbReturn.SelectedIndex = 0)
        ''  only turn off step height if ComboBox is not enabled
        If Not cmbStep.Enabled Then
            cmbStep.SelectedItem = "0"
        End If
        liveFeedback()
    End Sub

    ''' <summary>
    ''' Flips the sign of a numeric angle to match the Reverse box. Non-numeric text such as
    ''' "90-180" is left as it is.
    ''' </summary>
    Private Sub ckReverse_CheckedChanged(sender As Object, e As EventArgs) Handles ckReverse.CheckedChanged
        If IsNumeric(txtAngle.Text) Then
            If ckReverse.Checked Then
                txtAngle.Text = -Math.Abs(CInt(txtAngle.Text))
            Else
                txtAngle.Text = Math.Abs(CInt(txtAngle.Text))
            End If
        End If
        liveFeedback()
    End Sub

    Private Sub cmbStep_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStep.SelectedIndexChanged
        liveFeedback()
    End Sub

    ''' <summary>
    ''' Passes focus straight on, so the user can read the help box but never lands in it.
    ''' </summary>
    Private Sub txtHelp_GotFocus(sender As Object, e As EventArgs) Handles txtHelp.GotFocus
        SelectNextControl(ActiveControl, True, True, True, False)
    End Sub
End Class
