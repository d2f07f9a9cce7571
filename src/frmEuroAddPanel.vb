''' <summary>
''' Collects the shape and dimensions of one panel on the left or right side of a door, either as a
''' new panel or as an edit of an existing one. On load, the side is appended to the title and Tag.
''' The type combo is then filled from the door's side, the fixed and extra panels, and the previous
''' panel. In edit mode the stored values are loaded. Picking a type swaps the picture and visible
''' fields, seeds the starting height and derives the second height. liveFeedback reruns on keys,
''' clicks and combo changes, and its ERROR text blocks Save. Save writes the fields into thisPanel
''' and sets saved, and in edit mode shifts later panels by the height and angle change.
''' </summary>
Public Class frmEuroAddPanel
    ''' <summary>
    ''' Panel being built or edited. Cancel, or Save with no type chosen, sets it to Nothing.
    ''' </summary>
    Public thisPanel As New PanelDims
    ''' <summary>
    ''' Side of this panel. It picks the title suffix, the pictures, the door height used, and
    ''' whether LeftPanel or RightPanel is read and adjusted.
    ''' </summary>
    Public thisLocation As iLoc
    ''' <summary>
    ''' Position in the side's panel array. Zero is the panel next to the door, and pI gives the
    ''' previous index as thisIndex - 1.
    ''' </summary>
    Public thisIndex As Integer
    Public thisThick As Single
    Public thisUnitH As String
    Public thisGlass As String
    Public editMode As Boolean
    Public saved As Boolean
    ''' <summary>
    ''' Second height and angle as loaded in edit mode, kept so Save can push only the difference
    ''' onto later panels.
    ''' </summary>
    Private oldPH2 As Single
    Private oldAng As Integer

    ''' <summary>
    ''' Feedback refreshes here on KeyUp and below on KeyDown, so it follows every keystroke. Return
    ''' moves to the next control on KeyDown only and is suppressed so it does not reach the text box.
    ''' </summary>
    Private Sub frmaAdPanel_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        liveFeedback()
    End Sub
    Private Sub frmaAdPanel_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Moves forward through tab-stop controls, including nested ones, without wrapping
            ' past the last control.
            SelectNextControl(ActiveControl, True, True, True, False)
            liveFeedback()
            e.SuppressKeyPress = True
        Else
            liveFeedback()
        End If
    End Sub

    Private Sub frmAddPanel_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Text += IIf(thisLocation = iLoc.iLeft, " (Left)", " (Right)")
        ' Outage_Click sends the first character of this Tag to frmOutage as LR.
        Me.Tag += IIf(thisLocation = iLoc.iLeft, "L", "R")
        ' The combo must be filled before SelectedItem is set, because setting it only selects an
        ' entry that already exists.
        fillPanelCombo()
        If editMode Then
            ' Selecting the item fires SelectedIndexChanged, which resets the width, seat and rise
            ' boxes and seeds the heights. The stored values are therefore written only after this
            ' line, or they would be overwritten.
            cmbPanels.SelectedItem = thisPanel.pName
            ' Locked so the type cannot change during an edit.
            cmbPanels.Enabled = False
            txtPW.Text = thisPanel.pWidth
            lblLev.Text = thisPanel.levelL1
            txtBW.Text = thisPanel.pSeat1
            lblLev2.Text = thisPanel.levelL2
            txtBH.Text = thisPanel.pRise1
            lblPlm1.Text = thisPanel.plumbR1
            txtPH.Text = thisPanel.pHeight
            txtPH2.Text = thisPanel.pHeight2
            ' Runs after ShowDefault has forced index 0 and an angle of 90, so the stored angle
            ' replaces that default.
            setCmbReturn()
            oldPH2 = thisPanel.pHeight2
            oldAng = thisPanel.pAngle
        End If
        ' Shows the help panel for the starting state, before any keystroke.
        liveFeedback()
    End Sub
    Private Sub setCmbReturn()
        ' Absolute value, so both 90 and -90 select the first return entry. For other angles the
        ' combo keeps its current index, and only the angle box is set.
        Dim ang As Integer = Math.Abs(thisPanel.pAngle)
        If ang = 90 Then cmbReturn.SelectedIndex = 0
        txtAngle.Text = thisPanel.pAngle
    End Sub
    Private Sub fillPanelCombo()
        With cmbPanels.Items
            .Clear()
            ' The first panel's choices depend on which side the door sits and on the rise of
            ' egFixed or egExtra. With the door right and this panel left, a zero egFixed rise
            ' offers Full or Notch returns, and a positive one offers only a Half return. Any
            ' combination not matched, such as a negative rise, leaves the list empty.
            If thisIndex = 0 Then
                If (DoorPanel.pLocation = iLoc.iDoorRight And thisLocation = iLoc.iLeft) And egFixed.pRise1 = 0 Then
                    .Add("Full Panel - Return")
                    .Add("Notch Panel - Return")
                ElseIf (DoorPanel.pLocation = iLoc.iDoorLeft And thisLocation = iLoc.iRight) And egFixed.pRise1 = 0 Then
                    .Add("Full Panel - Return")
                    .Add("Notch Panel - Return")
                ElseIf (DoorPanel.pLocation = iLoc.iDoorRight And thisLocation = iLoc.iLeft) And egFixed.pRise1 > 0 Then
                    .Add("Half Panel - Return")
                ElseIf (DoorPanel.pLocation = iLoc.iDoorLeft And thisLocation = iLoc.iRight) And egFixed.pRise1 > 0 Then
                    .Add("Half Panel - Return")
                ElseIf (DoorPanel.pLocation = iLoc.iDoorLeft And thisLocation = iLoc.iLeft) And egExtra Is Nothing Then
                    .Add("Full Panel - Return")
                    .Add("Notch Panel - Return")
                    .Add("Half Panel - Inline")
                ElseIf (DoorPanel.pLocation = iLoc.iDoorRight And thisLocation = iLoc.iRight) And egExtra Is Nothing Then
                    .Add("Full Panel - Return")
                    .Add("Notch Panel - Return")
                    .Add("Half Panel - Inline")
                ElseIf (DoorPanel.pLocation = iLoc.iDoorLeft And thisLocation = iLoc.iLeft) And egExtra IsNot Nothing AndAlso egExtra.pRise1 = 0 Then
                    .Add("Full Panel - Return")
                    .Add("Notch Panel - Return")
                ElseIf (DoorPanel.pLocation = iLoc.iDoorRight And thisLocation = iLoc.iRight) And egExtra IsNot Nothing AndAlso egExtra.pRise1 = 0 Then
                    .Add("Full Panel - Return")
                    .Add("Notch Panel - Return")
                ElseIf (DoorPanel.pLocation = iLoc.iDoorLeft AndAlso thisLocation = iLoc.iLeft) And egExtra IsNot Nothing AndAlso egExtra.pRise1 > 0 Then
                    .Add("Half Panel - Return")
                ElseIf (DoorPanel.pLocation = iLoc.iDoorRight AndAlso thisLocation = iLoc.iRight) And egExtra IsNot Nothing AndAlso egExtra.pRise1 > 0 Then
                    .Add("Half Panel - Return")
                End If
            Else
                ' A later panel is offered only a Half return, and only after a buttress panel
                ' when there is no egExtra. Otherwise the list stays empty and Save stores
                ' Nothing.
                If m3dPanel.isButtressPanel(prevPType) And egExtra Is Nothing Then
                    .Add("Half Panel - Return")
                End If
            End If
        End With
    End Sub
    Private Sub cmbPanels_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbPanels.SelectedIndexChanged
        setPicture()
        ShowDefault()
        liveFeedback()
    End Sub
    Public Sub setPicture()
        ' The type is read from the combo text. Full gives the level picture on either side, while
        ' Half and Notch pick a side-specific picture.
        HideTextBoxes()
        If isLevelPanel() Then
            Image1.Image = My.Resources.LevelPanel
            ShowLevelTextBoxes()
        ElseIf thisLocation = iLoc.iRight Then
            If isButtressPanel() Then
                Image1.Image = My.Resources.RightHalfPanel
                ShowButtressTextBoxes()
            ElseIf isNotchPanel() Then
                Image1.Image = My.Resources.RightNotchPanel
                ShowNotchedTextBoxes()
            End If
        ElseIf thisLocation = iLoc.iLeft Then
            If isButtressPanel() Then
                Image1.Image = My.Resources.LeftHalfPanel
                ShowButtressTextBoxes()
            ElseIf isNotchPanel() Then
                Image1.Image = My.Resources.LeftNotchPanel
                ShowNotchedTextBoxes()
            End If
        End If
        lblPH.Visible = True
        txtPH.Visible = True
        lblPH2.Visible = True
        txtPH2.Visible = True
    End Sub
    Private Sub HideTextBoxes()
        lblPW.Visible = False
        txtPW.Visible = False
        ' Hidden boxes are reset to "0" so they pass liveFeedback's IsNumeric checks. The minimum
        ' checks there are skipped for hidden boxes.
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


        lblReturn.Visible = Not isInline()
        frmReturn.Visible = Not isInline()
        ' For a new return-type panel, frmEuroReturn is opened modally on every type change. In
        ' edit mode it is skipped.
        If Not isInline() And Not editMode Then frmEuroReturn.ShowDialog()
    End Sub
    Private Sub ShowLevelTextBoxes()
        lblPW.Visible = True
        txtPW.Visible = True
        ' "A" is a non-numeric marker matching the picture label. liveFeedback reports it as
        ' missing until a number is typed.
        txtPW.Text = "A"

        lblLev.Visible = True


        ' Starting height comes from egFixed when it is on this side, else from egExtra, else from
        ' the door. The left side uses the door's pHeight and the right side its pHeight2.
        If thisLocation = egFixed.pLocation Then
            txtPH.Text = egFixed.pHeight2
        Else
            If egExtra IsNot Nothing Then
                txtPH.Text = egExtra.pHeight2
            Else
                If thisLocation = iLoc.iLeft Then
                    txtPH.Text = DoorPanel.pHeight
                Else
                    txtPH.Text = DoorPanel.pHeight2
                End If
            End If
        End If
        adjustPanelHeight2()
    End Sub
    Private Sub ShowButtressTextBoxes()
        lblBW.Visible = True
        txtBW.Visible = True
        txtBW.Text = "A"

        lblLev2.Visible = True

        lblBH.Visible = True
        txtBH.Visible = True
        txtBH.Text = "B"
        ' Later buttress panels have no rise of their own. Their height chains from the previous
        ' panel's second height, and the rise box is hidden at 0.
        If thisIndex > 0 Then
            txtBH.Text = 0
            txtBH.Visible = False
            lblBH.Visible = False

            lblPlm1.Visible = False

            txtPH.Text = prevPH2()
        Else
            ' A first panel on the egFixed side inherits egFixed's rise, hidden from editing. The
            ' egExtra branch does the same with egExtra, whichever side it is on.
            If thisLocation = egFixed.pLocation Then
                txtBH.Text = egFixed.pRise1
                txtBH.Visible = False
                lblBH.Visible = False

                lblPlm1.Visible = False

                txtPH.Text = egFixed.pHeight2
            ElseIf egExtra IsNot Nothing Then
                txtBH.Text = egExtra.pRise1
                txtBH.Visible = False
                lblBH.Visible = False

                lblPlm1.Visible = False

                txtPH.Text = egExtra.pHeight2
            Else
                If thisLocation = iLoc.iLeft Then
                    txtPH.Text = DoorPanel.pHeight
                Else
                    txtPH.Text = DoorPanel.pHeight2
                End If
            End If
        End If
        adjustPanelHeight2()
    End Sub
    Private Sub ShowNotchedTextBoxes()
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

        If thisLocation = egFixed.pLocation Then
            txtPH.Text = egFixed.pHeight2
        Else
            If egExtra IsNot Nothing Then
                txtPH.Text = egExtra.pHeight2
            Else
                If thisLocation = iLoc.iLeft Then
                    txtPH.Text = DoorPanel.pHeight
                Else
                    txtPH.Text = DoorPanel.pHeight2
                End If
            End If
        End If
        adjustPanelHeight2()
    End Sub
    Private Function isInline() As Boolean
        ' InStr returns 0 when SelectedItem is Nothing, so with no selection all four type tests
        ' are false.
        Return InStr(cmbPanels.SelectedItem, "Inline") > 0
    End Function
    Private Function isNotchPanel() As Boolean
        Return InStr(cmbPanels.SelectedItem, "Notch") > 0
    End Function
    Private Function isButtressPanel() As Boolean
        Return InStr(cmbPanels.SelectedItem, "Half") > 0
    End Function
    Private Function isLevelPanel() As Boolean
        Return InStr(cmbPanels.SelectedItem, "Full") > 0
    End Function
    Private Function pLeft() As Boolean
        Return thisLocation = iLoc.iLeft
    End Function
    Private Function pI() As Integer
        Return thisIndex - 1
    End Function
    Private Function prevPH2() As Single
        ' pI of -1 means the first panel, which has no previous panel, so 0 or Door is returned
        ' instead of indexing the array.
        If pI() = -1 Then
            Return 0
        ElseIf pLeft() Then
            Return LeftPanel(pI).pHeight2
        Else
            Return RightPanel(pI).pHeight2
        End If
    End Function
    Private Function prevBH() As Single
        If pI() = -1 Then
            Return 0
        ElseIf pLeft() Then
            Return LeftPanel(pI).pRise1
        Else
            Return RightPanel(pI).pRise1
        End If
    End Function
    Private Function prevPType() As panelTypes
        If pI() = -1 Then
            Return panelTypes.Door
        ElseIf pLeft() Then
            Return LeftPanel(pI).pType
        Else
            Return RightPanel(pI).pType
        End If
    End Function
    Private Sub ShowDefault()
        If Not isInline() Then
            ' Index 0 triggers cmbReturn_SelectedIndexChanged when the index changes, which sets
            ' the angle box to 90.
            cmbReturn.SelectedIndex = 0
        End If
        lblOutage.Visible = True
    End Sub
    ''' <summary>
    ''' Second height equals the first height plus the outage value read by levVal. A notch also
    ''' subtracts its rise and adds both outages. For example, PH 80, rise 6 and both outages 0 give
    ''' 74.
    ''' </summary>
    Private Sub adjustPanelHeight2()
        If isLevelPanel() Then
            txtPH2.Text = dbl(txtPH.Text) + levVal(lblLev.Text)
        ElseIf isButtressPanel() Then
            txtPH2.Text = dbl(txtPH.Text) + levVal(lblLev2.Text)
        ElseIf isNotchPanel() Then
            txtPH2.Text = dbl(txtPH.Text) - dbl(txtBH.Text) + levVal(lblLev.Text) + levVal(lblLev2.Text)
        End If
    End Sub
    Private Function dblLevel(ByVal value As String) As Single
        Dim level As Single = 0
        ' "Level" counts as 0. Otherwise the first five characters go through Decm, and a value
        ' ending in "rise" is negated, so a parsed 0.25 becomes -0.25.
        If value <> "Level" Then
            level = Decm(_Left(value, 5))
        Else
            level = 0
        End If
        If _Right(value, 4) = "rise" Then
            level = level * -1
        End If
        Return level
    End Function
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        saved = False
        thisPanel = Nothing
        Me.Close()
    End Sub
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        ' liveFeedback heads its text "ERRORS :", so any pending error stops the save.
        If InStr(txtHelp.Text, "ERROR") > 0 Then
            MsgBox("Please review the help feedback panel for issues needing attention.", vbExclamation, "Correct Errors")
            Exit Sub
        ElseIf cmbPanels.SelectedIndex = -1 Then
            thisPanel = Nothing
        Else
            ' Each type writes only its own fields. Fields belonging to other types keep whatever
            ' thisPanel already held.
            If isLevelPanel() Then
                thisPanel.pLocation = thisLocation
                thisPanel.pType = panelTypes.LevelPanel
                thisPanel.pWidth = txtPW.Text
                thisPanel.levelL1 = lblLev.Text
            ElseIf isButtressPanel() Then
                thisPanel.pLocation = thisLocation
                thisPanel.pType = panelTypes.ButtressPanel
                thisPanel.pSeat1 = txtBW.Text
                thisPanel.levelL2 = lblLev2.Text
                thisPanel.pRise1 = txtBH.Text
                thisPanel.plumbR1 = lblPlm1.Text
            ElseIf isNotchPanel() Then
                thisPanel.pLocation = thisLocation
                thisPanel.pType = panelTypes.NotchedPanel
                thisPanel.pWidth = txtPW.Text
                thisPanel.levelL1 = lblLev.Text
                thisPanel.pRise1 = txtBH.Text
                thisPanel.plumbR1 = lblPlm1.Text
                thisPanel.pSeat1 = txtBW.Text
                thisPanel.levelL2 = lblLev2.Text
            End If
            thisPanel.pHeight = txtPH.Text
            thisPanel.pHeight2 = txtPH2.Text
            thisPanel.uHeight = dbl(thisUnitH)

            thisPanel.pName = cmbPanels.SelectedItem
            thisPanel.pGlColor = thisGlass
            ' Total angle is prevAngle plus this panel's turn. An inline panel adds 0, and a
            ' return at 90 adds 180 - 90 = 90.
            thisPanel.tAngle = prevAngle(thisLocation, thisIndex) + thisAngel()
            If Not isInline() Then
                thisPanel.pAngle = txtAngle.Text
                ' pADJ is True only when the third return entry is chosen.
                thisPanel.pADJ = cmbReturn.SelectedIndex = 2
            End If
            If editMode Then
                ' Uses oldPH2 and oldAng from Load, so later panels move by the change made in
                ' this edit.
                AdjustNextPanelHeights()
                AdjustNextPanelAngles()
            End If
            saved = True
            Me.Close()
        End If
    End Sub
    Private Function thisAngel() As Integer
        If isInline() Then
            Return 0
        Else
            ' CInt only runs after liveFeedback has accepted txtAngle as numeric. For example, 135
            ' gives a turn of 45.
            Return 180 - CInt(txtAngle.Text)
        End If
    End Function
    Private Sub AdjustNextPanelHeights()
        ' Example: if the second height changes from 80 to 78.5, every later panel on this side
        ' drops both heights by 1.5. Empty slots are skipped.
        Dim hDif As Single = thisPanel.pHeight2 - oldPH2
        If hDif = 0 Then Exit Sub
        For p As Integer = thisIndex + 1 To UBound(LeftPanel)
            If pLeft() Then
                If LeftPanel(p) IsNot Nothing Then
                    LeftPanel(p).pHeight += hDif
                    LeftPanel(p).pHeight2 += hDif
                End If
            Else
                If RightPanel(p) IsNot Nothing Then
                    RightPanel(p).pHeight += hDif
                    RightPanel(p).pHeight2 += hDif
                End If
            End If
        Next
    End Sub
    Private Sub AdjustNextPanelAngles()
        ' A larger angle gives a smaller turn in thisAngel, so later totals fall by the same
        ' amount. Raising 90 to 100 lowers each later tAngle by 10.
        Dim aDif As Single = thisPanel.pAngle - oldAng
        If aDif = 0 Then Exit Sub
        For p As Integer = thisIndex + 1 To UBound(LeftPanel)
            If pLeft() Then
                If LeftPanel(p) IsNot Nothing Then
                    LeftPanel(p).tAngle -= aDif
                End If
            Else
                If RightPanel(p) IsNot Nothing Then
                    RightPanel(p).tAngle -= aDif
                End If
            End If
        Next
    End Sub
    Private Sub Outage_Click(sender As Object, e As System.EventArgs) Handles lblLev.Click, lblLev2.Click, lblPlm1.Click
        Dim lr As String = _Left(Me.Tag, 1)
        ' The first character of the clicked label's Tag is passed as HV, together with the side
        ' letter and the current label text.
        Dim hv As String = _Left(sender.Tag, 1)
        frmOutage.HV = hv
        frmOutage.LR = lr
        frmOutage.val = sender.text
        frmOutage.ShowDialog()
        sender.text = frmOutage.val
        ' Disposing the default instance means the next access to frmOutage creates a fresh form.
        frmOutage.Dispose()
        ' The outage text changed, so the second height is recomputed before feedback runs.
        adjustPanelHeight2()
        liveFeedback()
    End Sub
    Private Sub liveFeedback()
        Dim attention As String = ""
        Dim errors As String = ""
        ' The ElseIf chain reports only the first non-numeric box. The range checks run only once
        ' all four boxes parse as numbers.
        If Not IsNumeric(txtPW.Text) Then
            errors &= "! Enter Panel Width." & vbCrLf
        ElseIf Not IsNumeric(txtBW.Text) Then
            errors &= "! Enter Buttress Width." & vbCrLf
        ElseIf Not IsNumeric(txtBH.Text) Then
            errors &= "! Enter Buttress Height." & vbCrLf
        ElseIf Not IsNumeric(txtAngle.Text) Then
            errors &= "! Enter Adjustable Angle Dimension." & vbCrLf
        Else
            If txtPW.Visible And txtPW.Text < 2.5 Then
                errors &= "! Enter Panel Width greater than 2 1/2." & vbCrLf
            End If
            ' When only the seat is shown, as on a buttress panel, it needs at least 2.25. When it
            ' is shown with the width, as on a notch, it needs 0.5 and the width needs 3.
            If Not txtPW.Visible And txtBW.Visible And txtBW.Text < 2.25 Then
                errors &= "! Enter Buttress Width greater than 2 1/4." & vbCrLf
            End If
            If txtPW.Visible And txtBW.Visible And txtBW.Text < 0.5 Then
                errors &= "! Enter Buttress Width greater than 1/2." & vbCrLf
            End If
            If txtBH.Visible And txtBH.Text < 0.5 Then
                errors &= "! Enter Buttress Height greater than 1/2." & vbCrLf
            End If
            If txtPW.Visible And txtBW.Visible And txtPW.Text < 3 Then
                errors &= "! Enter Panel Width greater than 3 for notch." & vbCrLf
            End If
        End If
        If Len(errors) > 0 Then
            txtHelp.ForeColor = System.Drawing.Color.Red
            txtHelp.Text = "ERRORS : " & vbCrLf & errors
        ElseIf Len(attention) > 0 Then
            txtHelp.ForeColor = System.Drawing.Color.Orange
            txtHelp.Text = "ATTENTION : " & vbCrLf & attention
        Else
            ' The text is cleared, and the colour is left as it was.
            txtHelp.Text = ""
        End If
    End Sub
    Private Sub txtBH_LostFocus(sender As Object, e As System.EventArgs) Handles txtBH.LostFocus
        ' A non-numeric rise keeps focus in the box until a number is entered.
        If Not IsNumeric(txtBH.Text) Then
            txtBH.Focus()
            Exit Sub
        End If
        '***** Buttress height
        If txtBH.Text = 0 Then
            Exit Sub
        Else
            ' A new panel subtracts the rise from the heights already shown. In edit mode it
            ' starts from the unit height instead, so re-entering does not subtract twice.
            ' adjustPanelHeight2 then recomputes the second height from the new first height. For
            ' example, PH 80 with a rise of 6 gives 74.
            If Not editMode Then
                If isButtressPanel() Or isLevelPanel() Then
                    txtPH.Text = dbl(txtPH.Text) - dbl(txtBH.Text)
                    txtPH2.Text = dbl(txtPH2.Text) - dbl(txtBH.Text)
                Else
                    txtPH2.Text = dbl(txtPH2.Text) - dbl(txtBH.Text)
                End If
            Else
                If isButtressPanel() Or isLevelPanel() Then
                    txtPH.Text = dbl(thisUnitH) - dbl(txtBH.Text)
                    txtPH2.Text = dbl(thisUnitH) - dbl(txtBH.Text)
                Else
                    txtPH2.Text = dbl(thisUnitH) - dbl(txtBH.Text)
                End If
            End If
            adjustPanelHeight2()
            '***** Disable buttress height
            txtBH.Enabled = False
        End If
    End Sub

    Private Sub cmbReturn_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbReturn.SelectedIndexChanged
        ' The first entry fixes the angle at 90, and other entries keep the typed angle.
        If cmbReturn.SelectedIndex = 0 Then txtAngle.Text = "90"
        liveFeedback()
    End Sub

    Private Sub txtHelp_GotFocus(sender As Object, e As System.EventArgs) Handles txtHelp.GotFocus
        ' The help box passes focus straight on, so it is never left as the active control.
        SelectNextControl(ActiveControl, True, True, True, False)
    End Sub

End Class
