''' <summary>
''' Collects the dimensions of one panel on the left or right side, either as a new panel or, with
''' editMode set, as an edit of the panel passed in thisPanel. The caller sets the public fields
''' before showing the form and reads saved and thisPanel after it closes. On load the type list is
''' built from the previous panel's type. Choosing a type runs setPicture to pick the diagram and
''' the boxes, ShowDefault to seed width and heights, and liveFeedback to validate into txtHelp.
''' Save is refused while txtHelp holds an error. It copies the boxes into thisPanel and, in edit
''' mode, shifts the heights and angles of later panels in LeftPanel or RightPanel.
''' </summary>
Public Class frmCarAddPanel
    ''' <summary>
    ''' In edit mode this holds the panel being edited when the form opens; Save fills it in, while
    ''' Cancel and Save with no type chosen set it to Nothing.
    ''' </summary>
    Public thisPanel As New PanelDims()
    Public thisLocation As iLoc
    ''' <summary>
    ''' Position in the side's panel array; 0 is the first panel, and the previous panel is read at
    ''' thisIndex - 1.
    ''' </summary>
    Public thisIndex As Integer
    Public thisThick As Single
    ''' <summary>
    ''' Job values passed in as text and converted with dbl or levVal when used; thisTotal minus
    ''' thisDoorW is the run left for inline panels.
    ''' </summary>
    Public thisTotal, thisDoorW, thisDoorH, thisUnitH, thisLevB, thisLevT, thisGlass As String
    Public editMode As Boolean
    Public saved As Boolean
    ''' <summary>
    ''' Second height at load in edit mode, the baseline AdjustNextPanelHeights measures the change
    ''' against.
    ''' </summary>
    Dim oldPH2 As Single
    ''' <summary>
    ''' Angle at load in edit mode, the baseline for AdjustNextPanelAngles.
    ''' </summary>
    Dim oldAng As Integer
    ''' <summary>
    ''' Hover font for the clickable outage and split labels; plainFont restores them on mouse
    ''' leave.
    ''' </summary>
    Dim hoverFont As New Font("Microsoft Sans Serif", 8, FontStyle.Bold Or FontStyle.Underline)
    Dim plainFont As New Font("Microsoft Sans Serif", 8, FontStyle.Regular)

    ''' <summary>
    ''' Runs on key down. Enter moves focus like Tab and is not passed on to the
    ''' control.
    ''' </summary>
    Private Sub frmaAdPanel_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            liveFeedback()
            e.SuppressKeyPress = True
        Else
            liveFeedback()
        End If
    End Sub

    ''' <summary>
    ''' KeyDown runs before a typed character reaches the text, so this call is the one that sees
    ''' the new value.
    ''' </summary>
    Private Sub frmaAdPanel_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        liveFeedback()
    End Sub

    Private Sub frmAddPanel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Outage_Click later reads the side from this form's Tag.
        Me.Text += IIf(thisLocation = iLoc.iLeft, " (Left)", " (Right)")
        Me.Tag += IIf(thisLocation = iLoc.iLeft, "L", "R")
        ' The list must be filled first, because setting SelectedItem to a name that is not in the
        ' list selects nothing.
        fillPanelCombo()
        If editMode Then
            ' Selecting the type fires cmbPanels_SelectedIndexChanged, which resets the boxes to
            ' defaults, so the stored values are written after it.
            cmbPanels.SelectedItem = thisPanel.pName
            ' The type cannot change while editing, because later panels were chosen to fit it.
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
            ckDeduct.Checked = thisPanel.deductForAngledWall
            ' setCmbReturn changes cmbReturn, whose handler overwrites txtAngle, so it writes the
            ' stored angle back afterwards.
            setCmbReturn()
            oldPH2 = thisPanel.pHeight2
            oldAng = thisPanel.pAngle
        End If
        liveFeedback()
    End Sub

    ''' <summary>
    ''' Maps a stored angle back to the return choice: a magnitude of 90 or 135 gives index 0 or 1
    ''' unless pADJ is set; anything else gives 2. For example, -135 with pADJ False gives index 1,
    ''' txtAngle "-135" and ckReverse checked.
    ''' </summary>
    Private Sub setCmbReturn()
        Select Case System.Math.Abs(thisPanel.pAngle)
            Case 90 : If Not thisPanel.pADJ Then cmbReturn.SelectedIndex = 0 Else cmbReturn.SelectedIndex = 2
            Case 135 : If Not thisPanel.pADJ Then cmbReturn.SelectedIndex = 1 Else cmbReturn.SelectedIndex = 2
            Case Else : cmbReturn.SelectedIndex = 2
        End Select
        txtAngle.Text = thisPanel.pAngle
        ckReverse.Checked = dbl(thisPanel.pAngle) < 0
        ' HideTextBoxes disabled the step list, so it is re-enabled and restored in the same cases
        ' that ShowButtressTextBoxes enables it.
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
    ''' The first panel is offered only inline types. A later panel gets full, notch and double
    ''' returns after a full-height, non-notched panel, and the half return after a notched or half
    ''' panel. If neither holds, the list stays empty and Save clears thisPanel.
    ''' </summary>
    Private Sub fillPanelCombo()
        With cmbPanels.Items
            .Clear()
            If thisIndex = 0 Then
                .Add("Full Panel - Inline")
                .Add("Notch Panel - Inline")
                .Add("Double Notch - Inline")
            Else
                If m3dPanel.isFullheightPanel(prevPType) And Not m3dPanel.isNotchPanel(prevPType) Then
                    .Add("Full Panel - Return")
                    .Add("Notch Panel - Return")
                    .Add("Double Notch - Return")
                End If
                If m3dPanel.isNotchPanel(prevPType) Or m3dPanel.isButtressPanel(prevPType) Then .Add("Half Panel - Return")
            End If
        End With
    End Sub

    Private Sub cmbPanels_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPanels.SelectedIndexChanged
        setPicture()
        ShowDefault()
        liveFeedback()
    End Sub

    ''' <summary>
    ''' Every full panel uses the level diagram whatever the side; the others pick a left or right
    ''' image and show the boxes that match its lettered dimensions.
    ''' </summary>
    Sub setPicture()
        HideTextBoxes()
        If isLevelPanel() Then
            Image1.Image = My.Resources.LevelPanel
            ShowLevelTextBoxes()
        ElseIf thisLocation = iLoc.iRight Then
            If isButtressPanel() Then
                If isNotchPanel() Then
                    Image1.Image = My.Resources.RightHalfNotchPanel
                    ShowButtressNotchTextBoxes()
                Else
                    Image1.Image = My.Resources.RightHalfPanel
                    ShowButtressTextBoxes()
                End If
            Else
                If isNotchPanel() Then
                    If isDoubleNotch() Then
                        Image1.Image = My.Resources.RightDblNotchPanel
                        ShowDoubleNotchedTextBoxes()
                    Else
                        Image1.Image = My.Resources.RightNotchPanel
                        ShowNotchedTextBoxes()
                    End If
                End If
            End If
        ElseIf thisLocation = iLoc.iLeft Then
            If isButtressPanel() Then
                If isNotchPanel() Then
                    Image1.Image = My.Resources.LeftHalfNotchPanel
                    ShowButtressNotchTextBoxes()
                Else
                    Image1.Image = My.Resources.LeftHalfPanel
                    ShowButtressTextBoxes()
                End If
            Else
                If isNotchPanel() Then
                    If isDoubleNotch() Then
                        Image1.Image = My.Resources.LeftDblNotchPanel
                        ShowDoubleNotchedTextBoxes()
                    Else
                        Image1.Image = My.Resources.LeftNotchPanel
                        ShowNotchedTextBoxes()
                    End If
                End If
            End If
        End If
        ' The two height boxes apply to every type, so they are shown after the type-specific
        ' ones.
        lblPH.Visible = True : txtPH.Visible = True
        lblPH2.Visible = True : txtPH2.Visible = True
    End Sub

    ''' <summary>
    ''' Every dimension box is reset to hidden, "0" and enabled, so values from a previously chosen
    ''' type do not carry over. A "0" also passes the IsNumeric checks in liveFeedback for boxes the
    ''' type does not use.
    ''' </summary>
    Private Sub HideTextBoxes()
        lblSplit.Visible = False
        ' Re-enabling here undoes the disable done in txtBH_LostFocus and txtBH2_LostFocus.
        lblPW.Visible = False : txtPW.Visible = False : txtPW.Text = "0" : txtPW.Enabled = True : lblLev.Visible = False
        lblBW.Visible = False : txtBW.Visible = False : txtBW.Text = "0" : txtBW.Enabled = True : lblLev2.Visible = False
        lblBH.Visible = False : txtBH.Visible = False : txtBH.Text = "0" : txtBH.Enabled = True : lblPlm1.Visible = False
        lblBW2.Visible = False : txtBW2.Visible = False : txtBW2.Text = "0" : txtBW2.Enabled = True : lblLev3.Visible = False
        lblBH2.Visible = False : txtBH2.Visible = False : txtBH2.Text = "0" : txtBH2.Enabled = True : lblPlm2.Visible = False
        lblReturn.Visible = Not isInline()
        frmReturn.Visible = Not isInline()
        cmbStep.Enabled = False
    End Sub

    ''' <summary>
    ''' Shows the width fixed at 1 and not editable, and locks the return choice.
    ''' </summary>
    Private Sub ShowAngWallTextBoxes()
        lblPW.Visible = True : txtPW.Visible = True : txtPW.Text = "A" : lblLev.Visible = False : txtPW.Text = "1" : txtPW.Enabled = False
        ckDeduct.Visible = True : cmbReturn.Enabled = False
    End Sub

    ''' <summary>
    ''' The letters put in the boxes match the diagram labels; being non-numeric, they keep
    ''' liveFeedback reporting "Enter ..." until a value is typed.
    ''' </summary>
    Private Sub ShowLevelTextBoxes()
        ' Splitting is offered only when adding the first panel inline.
        lblSplit.Visible = isInline() And Not editMode And thisIndex = 0
        lblPW.Visible = True : txtPW.Visible = True : txtPW.Text = "A" : lblLev.Visible = True
        lblLev.Visible = False
    End Sub

    ''' <summary>
    ''' For a later return half panel, the rise box B starts zeroed and hidden. It reappears for a
    ''' "2nd" panel, or with its plumb label after a full-height, non-notched panel, and those cases
    ''' also allow a step.
    ''' </summary>
    Private Sub ShowButtressTextBoxes()
        lblBW.Visible = True : txtBW.Visible = True : txtBW.Text = "A" : lblLev2.Visible = True
        lblBH.Visible = True : txtBH.Visible = True : txtBH.Text = "B" : lblPlm1.Visible = True
        If thisIndex > 0 And Not isInline() Then
            txtBH.Text = 0 : txtBH.Visible = False : lblBH.Visible = False : lblPlm1.Visible = False
            If is2ndButtressPanel() Then
                lblBH.Visible = True : txtBH.Visible = True : txtBH.Text = "B"
                cmbStep.Enabled = True
            ElseIf m3dPanel.isFullheightPanel(prevPType) And Not m3dPanel.isNotchPanel(prevPType) Then
                lblBH.Visible = True : txtBH.Visible = True : txtBH.Text = "B"
                cmbStep.Enabled = True
                lblPlm1.Visible = True
            End If
        ElseIf thisIndex = 0 And Not isInline() Then
            cmbStep.Enabled = True
        End If
    End Sub

    Private Sub ShowButtressNotchTextBoxes()
        lblBW.Visible = True : txtBW.Visible = True : txtBW.Text = "A" : lblLev2.Visible = True   'ButtressP2
        ' Rise B is asked for only when the previous panel is not notched.
        If Not m3dPanel.isNotchPanel(prevPType) Then
            lblBH.Visible = True : txtBH.Visible = True : txtBH.Text = "B"
        End If
        lblBW2.Visible = True : txtBW2.Visible = True : txtBW2.Text = "C" : lblLev3.Visible = True  'NotchP1 
        lblBH2.Visible = True : txtBH2.Visible = True : txtBH2.Text = "D" : lblPlm2.Visible = True
    End Sub

    Private Sub ShowNotchedTextBoxes()
        lblSplit.Visible = isInline() And Not editMode And thisIndex = 0
        lblPW.Visible = True : txtPW.Visible = True : txtPW.Text = "A" : lblLev.Visible = True
        lblBW.Visible = True : txtBW.Visible = True : txtBW.Text = "C" : lblLev2.Visible = True
        lblBH.Visible = True : txtBH.Visible = True : txtBH.Text = "B" : lblPlm1.Visible = True
        lblLev.Visible = False
    End Sub

    Private Sub ShowDoubleNotchedTextBoxes()
        lblSplit.Visible = isInline() And Not editMode And thisIndex = 0
        lblPW.Visible = True : txtPW.Visible = True : txtPW.Text = "A" : lblLev.Visible = True
        lblBW.Visible = True : txtBW.Visible = True : txtBW.Text = "C" : lblLev2.Visible = True
        lblBH.Visible = True : txtBH.Visible = True : txtBH.Text = "B" : lblPlm1.Visible = True
        lblBW2.Visible = True : txtBW2.Visible = True : txtBW2.Text = "E" : lblLev3.Visible = True
        lblBH2.Visible = True : txtBH2.Visible = True : txtBH2.Text = "D" : lblPlm2.Visible = True
        lblLev.Visible = False
    End Sub
    ''' <summary>
    ''' Each type test is a substring match on the selected item's text, so the wording of the list
    ''' entries decides the type. For example, "Double Notch - Return" is notch and double but not
    ''' inline, and "Full" marks a level panel.
    ''' </summary>
    Private Function isInline() As Boolean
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
    Private Function is2ndButtressPanel() As Boolean
        Return InStr(cmbPanels.SelectedItem, "2nd") > 0
    End Function
    Private Function isLevelPanel() As Boolean
        Return InStr(cmbPanels.SelectedItem, "Full") > 0
    End Function
    Private Function pLeft() As Boolean
        Return thisLocation = iLoc.iLeft
    End Function
    ''' <summary>
    ''' Index of the previous panel on this side, -1 for the first panel.
    ''' </summary>
    Private Function pI() As Integer
        Return thisIndex - 1
    End Function
    Private Function prevPH2() As Single
        ' Each prev function returns a fixed default for the first panel, otherwise reads the
        ' previous entry of this side's array, which must not be Nothing.
        If pI() = -1 Then Return 0 Else If pLeft() Then Return LeftPanel(pI()).pHeight2 Else Return RightPanel(pI()).pHeight2
    End Function
    Private Function prevBH() As Single
        If pI() = -1 Then Return 0 Else If pLeft() Then Return LeftPanel(pI()).pRise1 Else Return RightPanel(pI()).pRise1
    End Function
    Private Function prevBH2() As Single
        If pI() = -1 Then Return 0 Else If pLeft() Then Return LeftPanel(pI()).pRise2 Else Return RightPanel(pI()).pRise2
    End Function
    Private Function prevPType() As panelTypes
        If pI() = -1 Then Return panelTypes.Door Else If pLeft() Then Return LeftPanel(pI()).pType Else Return RightPanel(pI()).pType
    End Function
    Private Function prevPName() As String
        If pI() = -1 Then Return "Door" Else If pLeft() Then Return LeftPanel(pI()).pName Else Return RightPanel(pI()).pName
    End Function
    ''' <summary>
    ''' Fills the width with what is left of the run: thisTotal minus thisDoorW minus the width of
    ''' an inline neighbour. For the first panel, the neighbour is the first panel on the other
    ''' side; for a later panel, it is the previous panel on this side.
    ''' </summary>
    Private Sub setInlinePanelWidth()
        Dim prevW As Single
        If Not isButtressPanel() And isInline() Then
            If thisIndex = 0 Then
                If thisLocation = iLoc.iLeft And RightPanel(0) IsNot Nothing Then
                    If m3dPanel.isInline(RightPanel(0).pAngle) Then prevW = RightPanel(0).pWidth
                ElseIf thisLocation = iLoc.iRight And LeftPanel(0) IsNot Nothing Then
                    If m3dPanel.isInline(LeftPanel(0).pAngle) Then prevW = LeftPanel(0).pWidth
                End If
                ' Example: total 60, door 30 and an inline neighbour 12 wide give a width of 18.
                ' If the run is shorter than door plus neighbour, the width is left as it is.
                If dbl(thisTotal) >= dbl(thisDoorW) + prevW Then
                    txtPW.Text = dbl(thisTotal) - dbl(thisDoorW) - prevW
                    ' Splitting is allowed only when no other inline panel already shares the run.
                    lblSplit.Enabled = prevW = 0
                End If
            End If
            If thisIndex > 0 Then
                If thisLocation = iLoc.iLeft Then
                    If m3dPanel.isInline(LeftPanel(thisIndex - 1).pAngle) Then prevW = LeftPanel(thisIndex - 1).pWidth
                ElseIf thisLocation = iLoc.iRight Then
                    If m3dPanel.isInline(RightPanel(thisIndex - 1).pAngle) Then prevW = RightPanel(thisIndex - 1).pWidth
                End If
                ' A zero Single is False here, so a later panel gets a default width only after an
                ' inline previous panel with a width.
                If prevW Then
                    If dbl(thisTotal) >= dbl(thisDoorW) + prevW Then
                        txtPW.Text = dbl(thisTotal) - dbl(thisDoorW) - prevW
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Double-clicking the width restores the computed remaining run after the user has changed it.
    ''' </summary>
    Private Sub txtPW_DoubleClick(sender As Object, e As EventArgs) Handles txtPW.DoubleClick
        setInlinePanelWidth()
        liveFeedback()
    End Sub
    ''' <summary>
    ''' Seeds the first height: for the first panel, the door height when it equals the unit height,
    ''' otherwise the unit height, plus on the right side levVal(thisLevB) - levVal(thisLevT). A
    ''' later panel starts at the previous panel's second height so the tops line up.
    ''' </summary>
    Private Sub ShowDefault()
        Dim ReadyRise As Single
        If thisIndex = 0 Then
            If thisLocation = iLoc.iRight Then ReadyRise = levVal(thisLevB) - levVal(thisLevT)
            If dbl(thisDoorH) = dbl(thisUnitH) Then
                txtPH.Text = dbl(thisDoorH) + ReadyRise
            Else
                txtPH.Text = dbl(thisUnitH) + ReadyRise
            End If
            setInlinePanelWidth()
        End If
        If thisIndex > 0 Then txtPH.Text = prevPH2()

        ' Choosing index 0 fires cmbReturn_SelectedIndexChanged, which sets the angle to 90 and
        ' the step to 1 when the step list is enabled.
        If Not isInline() Then cmbReturn.SelectedIndex = 0
        lblOutage.Visible = True
        adjustPanelHeight2()
    End Sub
    ''' <summary>
    ''' Second height is the first height, less the rises shown for the type, plus the level values
    ''' read from the labels. For example, a notched panel with height 80, rise 6 and zero levels
    ''' gets 74. Types that match no branch keep their current value.
    ''' </summary>
    Private Sub adjustPanelHeight2()
        If isLevelPanel() Then
            txtPH2.Text = dbl(txtPH.Text) + levVal(lblLev.Text)
        ElseIf isButtressPanel() Then
            If isNotchPanel() Then
                txtPH2.Text = dbl(txtPH.Text) - dbl(txtBH2.Text) + levVal(lblLev2.Text) + levVal(lblLev3.Text)
            Else
                txtPH2.Text = dbl(txtPH.Text) + levVal(lblLev2.Text)
            End If
        Else
            If isNotchPanel() Then
                If isDoubleNotch() Then
                    txtPH2.Text = dbl(txtPH.Text) - dbl(txtBH.Text) - dbl(txtBH2.Text) + levVal(lblLev.Text) + levVal(lblLev2.Text) + levVal(lblLev3.Text)
                Else
                    txtPH2.Text = dbl(txtPH.Text) - dbl(txtBH.Text) + levVal(lblLev.Text) + levVal(lblLev2.Text)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The first five characters are converted with Decm; the text "Level" gives 0, and text ending
    ''' in "rise" makes the value negative.
    ''' </summary>
    Private Function dblLevel(value As String) As Single
        dblLevel = 0
        If value <> "Level" Then dblLevel = Decm(_Left(value, 5)) Else dblLevel = 0
        If _Right(value, 4) = "rise" Then dblLevel *= -1
    End Function
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        saved = False
        ' Nothing in thisPanel with saved False tells the caller there is nothing to store.
        thisPanel = Nothing
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' liveFeedback starts the help text with "ERRORS :" whenever it finds an error, so this
        ' test blocks saving until every error is cleared.
        If InStr(txtHelp.Text, "ERROR") > 0 Then
            MsgBox("Please review the help feedback panel for issues needing attention.", vbExclamation + vbOKOnly, "Correct Errors")
            Exit Sub
        End If
        If cmbPanels.SelectedIndex = -1 Then
            ' With no type chosen, the form stays open and saved is left as it was.
            thisPanel = Nothing
        Else
            If thisPanel Is Nothing Then thisPanel = New PanelDims()

            If isLevelPanel() Then
                thisPanel.pLocation = thisLocation
                thisPanel.pType = panelTypes.LevelPanel
                thisPanel.pWidth = txtPW.Text
                thisPanel.levelL1 = lblLev.Text
            ElseIf isButtressPanel() Then
                If isNotchPanel() Then
                    thisPanel.pLocation = thisLocation
                    thisPanel.pType = panelTypes.ButtressNotchPanel
                    thisPanel.pRise1 = txtBH.Text
                    thisPanel.plumbR1 = lblPlm1.Text
                    thisPanel.pSeat1 = txtBW.Text
                    thisPanel.levelL2 = lblLev2.Text
                    thisPanel.pRise2 = txtBH2.Text
                    thisPanel.plumbR2 = lblPlm2.Text
                    thisPanel.pSeat2 = txtBW2.Text
                    thisPanel.levelL3 = lblLev3.Text
                Else
                    thisPanel.pLocation = thisLocation
                    thisPanel.pType = panelTypes.ButtressPanel
                    thisPanel.pSeat1 = txtBW.Text
                    thisPanel.levelL2 = lblLev2.Text
                    thisPanel.pRise1 = txtBH.Text
                    thisPanel.plumbR1 = lblPlm1.Text
                End If
            Else
                If isNotchPanel() Then
                    If isDoubleNotch() Then
                        thisPanel.pLocation = thisLocation
                        thisPanel.pType = panelTypes.DoubleNotchPanel
                        thisPanel.pWidth = txtPW.Text
                        thisPanel.levelL1 = lblLev.Text
                        thisPanel.pRise1 = txtBH.Text
                        thisPanel.plumbR1 = lblPlm1.Text
                        thisPanel.pSeat1 = txtBW.Text
                        thisPanel.levelL2 = lblLev2.Text
                        thisPanel.pRise2 = txtBH2.Text
                        thisPanel.plumbR2 = lblPlm2.Text
                        thisPanel.pSeat2 = txtBW2.Text
                        thisPanel.levelL3 = lblLev3.Text
                    Else
                        thisPanel.pLocation = thisLocation
                        thisPanel.pType = panelTypes.NotchedPanel
                        thisPanel.pWidth = txtPW.Text
                        thisPanel.levelL1 = lblLev.Text
                        thisPanel.pRise1 = txtBH.Text
                        thisPanel.plumbR1 = lblPlm1.Text
                        thisPanel.pSeat1 = txtBW.Text
                        thisPanel.levelL2 = lblLev2.Text
                    End If
                End If
            End If
            thisPanel.pHeight = txtPH.Text
            thisPanel.pHeight2 = txtPH2.Text
            thisPanel.uHeight = dbl(thisUnitH)
            thisPanel.pName = cmbPanels.SelectedItem
            thisPanel.pGlColor = thisGlass
            ' The total angle is the previous total from prevAngle plus this panel's turn from
            ' thisAngel.
            thisPanel.tAngle = prevAngle(thisLocation, thisIndex) + thisAngel()
            ' Return fields are written only for return panels; pADJ is set when the adjustable
            ' choice, index 2, is selected.
            If Not isInline() Then
                thisPanel.pAngle = txtAngle.Text
                thisPanel.pADJ = cmbReturn.SelectedIndex = 2
                thisPanel.pStep = cmbStep.SelectedItem
            End If
            ' Only an edit can change a panel that later panels already depend on.
            If editMode Then
                AdjustNextPanelHeights()
                AdjustNextPanelAngles()
            End If
            saved = True
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' The turn is 0 inline, otherwise 180 minus the angle, or -(180 + angle) when reversed. For
    ''' example, 135 gives 45, and a reversed "-135" gives -(180 - 135) = -45.
    ''' </summary>
    Private Function thisAngel() As Integer
        If isInline() Then
            thisAngel = 0
        Else
            thisAngel = IIf(ckReverse.Checked, -(180 + CInt(txtAngle.Text)), 180 - CInt(txtAngle.Text))
        End If
    End Function
    ''' <summary>
    ''' Moves both heights of every later panel on this side by the change in this panel's second
    ''' height. For example, 74 changed to 76 raises each later panel by 2; no change exits at once.
    ''' </summary>
    Private Sub AdjustNextPanelHeights()
        Dim dif As Single = thisPanel.pHeight2 - oldPH2
        If dif = 0 Then Exit Sub
        For i = thisIndex + 1 To UBound(LeftPanel)
            If pLeft() Then
                If LeftPanel(i) IsNot Nothing Then
                    LeftPanel(i).pHeight += dif
                    LeftPanel(i).pHeight2 += dif
                End If
            Else
                If RightPanel(i) IsNot Nothing Then
                    RightPanel(i).pHeight += dif
                    RightPanel(i).pHeight2 += dif
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Subtracts the angle change from the total angle of each later panel. For example, 90 changed
    ''' to 135 lowers each later total by 45, matching the 45-degree smaller turn from thisAngel.
    ''' </summary>
    Private Sub AdjustNextPanelAngles()
        Dim dif As Single = thisPanel.pAngle - oldAng
        If dif = 0 Then Exit Sub
        For i = thisIndex + 1 To UBound(LeftPanel)
            If pLeft() Then
                If LeftPanel(i) IsNot Nothing Then LeftPanel(i).tAngle -= dif
            Else
                If RightPanel(i) IsNot Nothing Then RightPanel(i).tAngle -= dif
            End If
        Next
    End Sub
    ''' <summary>
    ''' Each clickable outage label opens frmOutage with the side from this form's Tag, the kind
    ''' from the first character of the label's Tag, and the label's text. The result is written
    ''' back to the label, and the second height is then recomputed.
    ''' </summary>
    Private Sub Outage_Click(sender As Object, e As EventArgs) _
        Handles lblPlm2.Click, lblLev3.Click, lblPlm1.Click, _
        lblLev2.Click, lblLev.Click
        Dim side = _Left(Tag, 1)
        Dim HV = _Left(sender.Tag, 1)
        frmOutage.HV = HV
        frmOutage.LR = side
        frmOutage.val = sender.text
        frmOutage.ShowDialog()
        sender.text = frmOutage.val
        ' Disposing the default instance makes the next click create a new one.
        frmOutage.Dispose()
        adjustPanelHeight2()
        liveFeedback()
    End Sub

    Private Sub lblSplit_Click(sender As Object, e As EventArgs) Handles lblSplit.Click
        ' Halves the width, rounded by RoundUp16; for example, 40 becomes 20. The label is then
        ' disabled so the width cannot be halved twice.
        txtPW.Text = RoundUp16(dbl(txtPW.Text) / 2)
        lblSplit.Enabled = False
    End Sub
    Private Sub lblSplit_MouseHover(sender As Object, e As EventArgs) Handles lblSplit.MouseEnter, lblPlm2.MouseEnter, lblPlm1.MouseEnter, lblLev.MouseEnter, lblLev3.MouseEnter, lblLev2.MouseEnter
        sender.Font = hoverFont
    End Sub
    Private Sub lblSplit_MouseLeave(sender As Object, e As EventArgs) Handles lblSplit.MouseLeave, lblPlm2.MouseLeave, lblPlm1.MouseLeave, lblLev.MouseLeave, lblLev3.MouseLeave, lblLev2.MouseLeave, lblLev2.MouseLeave
        sender.Font = plainFont
    End Sub

    ''' <summary>
    ''' The first non-numeric box stops all further checks, so only that one message is shown. After
    ''' that, range checks run only on visible boxes and add to err, while advice goes to msg.
    ''' Advice shows in orange only when there are no errors.
    ''' </summary>
    Private Sub liveFeedback()
        Dim msg, err As String
        msg = "" : err = ""
        If Not IsNumeric(txtPW.Text) Then
            err += "! Enter Panel Width." + vbCrLf
            GoTo Exit_Sub
        ElseIf Not IsNumeric(txtBW.Text) Then
            err += "! Enter Buttress Width." + vbCrLf
            GoTo Exit_Sub
        ElseIf Not IsNumeric(txtBH.Text) Then
            err += "! Enter Buttress Height." + vbCrLf
            GoTo Exit_Sub
        ElseIf Not IsNumeric(txtBW2.Text) Then
            err += "! Enter 2nd Buttress Width." + vbCrLf
            GoTo Exit_Sub
        ElseIf Not IsNumeric(txtBH2.Text) Then
            err += "! Enter 2nd Buttress Height." + vbCrLf
            GoTo Exit_Sub
        ElseIf Not isInline() And Not IsNumeric(txtAngle.Text) Then
            err += "! Enter Adjustable Angle Dimension." + vbCrLf
            GoTo Exit_Sub
        End If
        ' The width minimum applies only when the width can be typed.
        If txtPW.Visible And txtPW.Enabled Then
            If txtPW.Text < 2.5 Then err += "! Enter Panel Width greater than 2 1/2." + vbCrLf
        End If
        ' A half panel has no width box, so its seat width carries the 2 1/2 minimum.
        If Not txtPW.Visible And txtBW.Visible Then
            If txtBW.Text < 2.5 Then err += "! Enter Buttress Width greater than 2 1/2." + vbCrLf
        End If
        If txtPW.Visible And txtBW.Visible Then
            If txtBW.Text < 0.5 Then err += "! Enter Buttress Width greater than 1/2." + vbCrLf
        End If
        If txtPW.Visible And txtBW2.Visible Then
            If txtBW2.Text < 0.5 Then err += "! Enter Buttress Width2 greater than 1/2." + vbCrLf
        End If
        If txtBH.Visible Then
            If txtBH.Text < 0.5 Then err += "! Enter Buttress Height greater than 1/2." + vbCrLf
        End If
        If txtBH2.Visible Then
            If txtBH2.Text < 0.5 Then err += "! Enter Buttress height2 greater than 1/2." + vbCrLf
        End If
        ' A panel showing both width and seat is notched and needs a width of at least 3.
        If txtPW.Visible And txtBW.Visible Then
            If txtPW.Text < 3 Then err += "! Enter Panel Width greater than 3 for notch." + vbCrLf
        End If

        ' A nonzero plumb outage on a panel without a width box must have a magnitude from 1/4 to
        ' 1.
        If lblPlm1.Visible And Not txtPW.Visible Then
            If dblVOutage(lblPlm1.Text) <> 0 Then
                If Math.Abs(dblVOutage(lblPlm1.Text)) < 0.25 Then err += "! Minimum outage for Ripped H-Post is 1/4""" + vbCrLf
                If Math.Abs(dblVOutage(lblPlm1.Text)) > 1 Then err += "! Maximum outage for Ripped H-Post is 1""" + vbCrLf
            End If
        End If

        If cmbPanels.Text = "Full Panel - Inline" Then
            If txtPW.Visible Then
                If txtPW.Text >= 2.5 And txtPW.Text < 3 Then msg += "! It is recommended to use filler metal for panels under 3""." + vbCrLf
            End If
        End If
        If cmbPanels.Text = "Half Panel - Inline" Then
            If txtBW.Visible Then
                If txtBW.Text >= 2.5 And txtBW.Text < 3 Then msg += "! It is recommended to use filler metal for panels under 3""." + vbCrLf
            End If
        End If

        If frmReturn.Visible Then
            If txtAngle.Text = "180" Or txtAngle.Text = "-180" Then msg += "! ADJ 180 returns will use ADJ Post & separate header sections" + vbNewLine + " An Inline panel option may be a better choice" + vbNewLine
            If Not isInline() Then
                If Math.Abs(dbl(txtAngle.Text)) < 90 Or Math.Abs(dbl(txtAngle.Text)) > 180 Then err += "! Enter Adjustable Angles between 90 and 180 deg." + vbCrLf
            End If
            ' Step readout is the step plus 1/4 at 90 degrees, or plus 7/8 otherwise. A negative
            ' plumb outage adds 1; a positive one adds 1 minus the outage. For example, step 0 at
            ' 90 gives 1/4, below the 3/4 minimum, so an error is raised.
            If cmbStep.Enabled Then
                If txtAngle.Text = "90" Or txtAngle.Text = "-90" Then
                    lblStep.Text = Frac(dbl(cmbStep.Text) + 1 / 4)
                Else
                    lblStep.Text = Frac(dbl(cmbStep.Text) + 7 / 8)
                End If
                If lblPlm1.Visible Then
                    If dblVOutage(lblPlm1.Text) < 0 Then
                        lblStep.Text = Frac(Decm(lblStep.Text) + 1)

                    ElseIf dblVOutage(lblPlm1.Text) > 0 Then
                        lblStep.Text = Frac(Decm(lblStep.Text) + 1 - dblVOutage(lblPlm1.Text))
                    End If
                End If
                If Decm(lblStep.Text) < 3 / 4 Then err += "! " + txtAngle.Text + "deg Returns require a minimum of one step over'" + vbCrLf
            Else
                lblStep.Text = ""
            End If
        End If
' The "ERRORS" heading written here is what btnSave_Click looks for.
Exit_Sub:
        If Len(err) > 0 Then
                txtHelp.ForeColor = Color.Red
                txtHelp.Text = "ERRORS : " + vbCrLf + err
            Else
                If Len(msg) > 0 Then
                    txtHelp.ForeColor = Color.Orange
                    txtHelp.Text = "ATTENTION : " + vbCrLf + msg
                Else
                    txtHelp.Text = ""
                End If
            End If
    End Sub

    ''' <summary>
    ''' Non-numeric text keeps the focus in the box, and a zero rise changes nothing.
    ''' </summary>
    Private Sub txtBH_LostFocus(sender As Object, e As EventArgs) Handles txtBH.LostFocus
        If Not IsNumeric(txtBH.Text) Then
            txtBH.Focus()
            Exit Sub
        End If
        If txtBH.Text = 0 Then Exit Sub
        ' When adding, the rise is taken off the current heights. When editing, heights are
        ' rebuilt from the unit height, or from the previous second height for a "2nd" panel, so
        ' the old rise is not taken off again.
        If Not editMode Then
            If isButtressPanel() Or isLevelPanel() Then
                txtPH.Text = dbl(txtPH.Text) - dbl(txtBH.Text)
                txtPH2.Text = dbl(txtPH2.Text) - dbl(txtBH.Text)
            Else
                txtPH2.Text = dbl(txtPH2.Text) - dbl(txtBH.Text)
            End If
        Else
            If (isButtressPanel() Or isLevelPanel()) And Not is2ndButtressPanel() Then
                txtPH.Text = dbl(thisUnitH) - dbl(txtBH.Text)
                txtPH2.Text = dbl(thisUnitH) - dbl(txtBH.Text)
            ElseIf is2ndButtressPanel() Then
                txtPH.Text = dbl(prevPH2) - dbl(txtBH.Text)
                txtPH2.Text = dbl(prevPH2) - dbl(txtBH.Text)
            Else
                txtPH2.Text = dbl(thisUnitH) - dbl(txtBH.Text)
            End If
        End If
        ' adjustPanelHeight2 recomputes the second height from the first, replacing the value set
        ' above for the types it handles.
        adjustPanelHeight2()
        ' Disabling stops the rise from being subtracted again on the next focus loss; choosing a
        ' type in the list re-enables it through HideTextBoxes.
        txtBH.Enabled = False
    End Sub

    Private Sub txtBH2_LostFocus(sender As Object, e As EventArgs) Handles txtBH2.LostFocus
        If Not IsNumeric(txtBH2.Text) Then
            txtBH2.Focus()
            Exit Sub
        End If
        If txtBH2.Text = 0 Then Exit Sub
        ' Same rule as for the first rise: new panels subtract from the current second height,
        ' while edits rebuild from the unit height less both rises.
        If Not editMode Then
            txtPH2.Text = txtPH2.Text - dbl(txtBH2.Text)
        Else
            txtPH2.Text = dbl(thisUnitH) - dbl(txtBH.Text) - dbl(txtBH2.Text)
        End If
        adjustPanelHeight2()
        txtBH2.Enabled = False
    End Sub

    Private Sub cmbReturn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbReturn.SelectedIndexChanged
        If cmbReturn.SelectedIndex = 0 Then txtAngle.Text = "90"
        If cmbReturn.SelectedIndex = 1 Then txtAngle.Text = "135"
        ' "90-180" is non-numeric, so liveFeedback asks for an angle until the user types one, and
        ' only the adjustable choice lets the angle be edited.
        If cmbReturn.SelectedIndex = 2 Then txtAngle.Text = "90-180"
        txtAngle.Enabled = cmbReturn.SelectedIndex = 2
        ' The default step is 1 for a 90-degree return and 0 for the others.
        If cmbStep.Enabled Then
            If cmbReturn.SelectedIndex = 0 Then cmbStep.SelectedItem = "1"
            If cmbReturn.SelectedIndex <> 0 Then cmbStep.SelectedItem = "0"
        End If
        liveFeedback()
    End Sub

    Private Sub ckReverse_CheckedChanged(sender As Object, e As EventArgs) Handles ckReverse.CheckedChanged
        ' The reversed direction is stored as a negative angle, which thisAngel and setCmbReturn
        ' read back from the sign.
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

    Private Sub ckDeduct_CheckedChanged(sender As Object, e As EventArgs) Handles ckDeduct.CheckedChanged
        liveFeedback()
    End Sub

    ''' <summary>
    ''' The help box only displays feedback, so focus is passed on to the next control.
    ''' </summary>
    Private Sub txtHelp_GotFocus(sender As Object, e As EventArgs) Handles txtHelp.GotFocus
        Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
    End Sub
End Class
