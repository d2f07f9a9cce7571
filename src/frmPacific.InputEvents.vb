' Handles input on the door configuration form: button presses and mouse drags or wheel turns on
' PB1 reposition the 3D camera and redraw, while text boxes, check boxes and drop-downs update
' door options, panel heights and hardware lists and then call Display. State is shared between
' events: mouseD is set on mouse-down and read on each move, and oldHeight is captured on focus or
' before a stock pick so the height change can be passed to AdjustPanelHeights. OK_toMaintain
' gates copying control values into the stored option fields. Hardware lists cascade: the
' hinge/pivot and duty choices fill the model list, and the model choice fills the back-plate
' list. The stock list is rebuilt each time it opens; a picked item is parsed into width and
' height, and the selection is then cleared.
Partial Public Class frmPacific
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Point where the last mouse button went down on PB1; drag offsets are measured from it, so
    ''' each new drag sets angles or pan from the new press point rather than adding to the previous
    ''' view.
    ''' </summary>
    Private mouseD As Point
    ''' <summary>
    ''' Height text saved when txtUH or txtDH got focus, or the up height saved before a stock size
    ''' is applied; the difference from the new height is the delta passed to AdjustPanelHeights.
    ''' </summary>
    Private oldHeight As String
    ''' <summary>
    ''' When True, handlers copy user changes into the stored opt... fields; the comment before the
    ''' back-plate check below gives this as the way to keep custom defaults from being overwritten
    ''' by form defaults.
    ''' </summary>
    Public OK_toMaintain As Boolean

    Friend WithEvents ckNORREVO As CheckBox

    ''' <summary>
    ''' Restores the default view: no pan or rotation, Z at FOV*9, and wheelP cleared so wheel zoom
    ''' restarts from a zero offset.
    ''' </summary>
    Private Sub Reset_3D(ByVal sender As Object, ByVal e As System.EventArgs) Handles Reset.Click
        my3d()
        wheelP = 0
        m3dPanel.Camera.X = 0
        m3dPanel.Camera.Y = 0
        m3dPanel.Camera.rx = 0
        m3dPanel.Camera.ry = 0
        m3dPanel.Camera.rz = 0
        ' The wheel handler places Z at FOV*10 plus wheelP, so after a reset the first wheel notch
        ' (wheelP 0) moves Z from FOV*9 to FOV*10.
        m3dPanel.Camera.Z = (m3dPanel.Camera.FOV * 9)
        m3dShower.Draw(m3dPanel.Shower)
    End Sub


    Private Sub Set_3D_Right(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim sngThird As Single
        ' Yaw of 0.39 with X shifted by -300; Set_3D_Right2 doubles both, giving 0.78 and -600.
        sngThird = 0.39
        my3d()
        wheelP = 0
        m3dPanel.Camera.X = -300
        m3dPanel.Camera.Y = 0
        m3dPanel.Camera.rx = 0
        m3dPanel.Camera.ry = sngThird
        m3dPanel.Camera.rz = 0
        m3dPanel.Camera.Z = (m3dPanel.Camera.FOV * 9)
        m3dShower.Draw(m3dPanel.Shower)
    End Sub

    Private Sub Set_3D_Right2(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim sngThird As Single
        sngThird = 0.39 * 2
        my3d()
        wheelP = 0
        m3dPanel.Camera.X = -300 * 2
        m3dPanel.Camera.Y = 0
        m3dPanel.Camera.rx = 0
        m3dPanel.Camera.ry = sngThird
        m3dPanel.Camera.rz = 0
        m3dPanel.Camera.Z = (m3dPanel.Camera.FOV * 9)
        m3dShower.Draw(m3dPanel.Shower)
    End Sub


    ''' <summary>
    ''' Handles both move and wheel events. Angles and pan are assigned rather than added, so each
    ''' value depends only on the distance from mouseD.
    ''' </summary>
    Private Sub PB1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB1.MouseMove, PB1.MouseWheel
        Dim mHC, mVC, oHC, oVC As Single
        Dim mRX, mRY As Single
        Dim mShift As Single
        oHC = CSng(mouseD.X)
        oVC = CSng(mouseD.Y)
        mHC = CSng(e.X)
        mVC = CSng(e.Y)

        ' Plain hover with no button, no wheel and no Shift does nothing; holding Shift alone
        ' still falls through to the redraw and the counter increment.
        If e.Button = Windows.Forms.MouseButtons.None And Control.ModifierKeys <> Keys.Shift And e.Delta = 0 Then Exit Sub
        With m3dPanel.Camera
            Select Case e.Button
                Case MouseButtons.Left
                    ' Pitch is 0.02 per pixel of vertical drag: dragging down 30 px gives 0.6,
                    ' which is applied; 60 px gives 1.2, which fails the < 1.2 test, so rx keeps
                    ' its last value.
                    mRX = (mVC - oVC) * 0.02
                    If mRX > -0.3 And mRX < 1.2 Then .rx = mRX
                    ' Dragging left gives positive yaw; the (-3, 3) limit allows up to 150 px
                    ' either way before ry stops changing.
                    mRY = (oHC - mHC) * 0.02
                    If mRY > -3 And mRY < 3 Then .ry = mRY
                Case MouseButtons.Right
                    ' Right drag pans 10 units per pixel, with X limited to ±FOV*8 and Y to
                    ' ±FOV*5; moves out of range are ignored and the last pan stays.
                    mShift = (mHC - oHC) * 10
                    If mShift > (0 - .FOV * 8) And mShift < (.FOV * 8) Then .X = mShift
                    mShift = (mVC - oVC) * 10
                    If mShift > (0 - .FOV * 5) And mShift < (.FOV * 5) Then .Y = mShift
            End Select

            ' Z is set from wheelP before wheelP takes this notch's Delta, so zoom lags one notch
            ' behind the wheel.
            If e.Delta <> 0 Then
                mShift = wheelP
                ' Z = FOV*10 + wheelP, and it is only updated while wheelP is within ±FOV*10.
                If mShift > (0 - .FOV * 10) And mShift < (.FOV * 10) Then .Z = (.FOV * 10) + mShift
                ' And binds tighter than Or, so wheelP grows only while below 1500 on forward
                ' turns and shrinks only while above -1100 on backward turns; with 120-unit
                ' notches, 1440 goes to 1560 and then stops rising.
                If wheelP < 1500 And e.Delta > 0 Or wheelP > -1100 And e.Delta < 0 Then wheelP += e.Delta
            End If
        End With

        m3dShower.Draw(m3dPanel.Shower)
        ' Counts handled events; the label text must parse as an integer.
        lblCount.Text = CInt(lblCount.Text) + 1
    End Sub

    Private Sub PB1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB1.MouseDown
        ' Anchor for the drag offsets computed in PB1_MouseMove.
        mouseD = e.Location
    End Sub

    Private Sub tPO_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tPO.DoubleClick, tBuilder.DoubleClick
        ' Late-bound call on sender, so only controls with SelectAll should be wired here.
        sender.SelectAll()
    End Sub

    Private Sub txtUH_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUH.GotFocus, txtDH.GotFocus
        ' Remembered so the lost-focus handler can work out how far the height moved.
        oldHeight = sender.Text
    End Sub

    ''' <summary>
    ''' Shared leave handler; it is also wired to txtMultiplier.TextChanged, so each keystroke there
    ''' runs Display.
    ''' </summary>
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles tPO.Leave, tBuilder.Leave, txtUH.LostFocus, txtDH.LostFocus, txtDW.LostFocus, txtTotal.LostFocus, _
    txtPS.LostFocus, txtTB.LostFocus, txtPE.LostFocus, txtPB.LostFocus, txt3rd.LostFocus, txtMultiplier.TextChanged
        If sender.name = "txtUH" Then
            ' When up height is at least down height, panels shift by the edit, e.g. oldHeight 80
            ' to 84 gives AdjustPanelHeights(4). Otherwise up height is forced to the down height
            ' and the transom is reset and disabled.
            If dbl(txtUH.Text) >= dbl(txtDH.Text) Then
                Dim sngHD As Single = dbl(sender.text) - dbl(oldHeight)
                AdjustPanelHeights(sngHD)
            Else
                ' Setting txtUH.Text also fires txtUH_TextChanged, which disables the transom
                ' again since the difference is now 0.
                txtUH.Text = txtDH.Text 'Up_Height box is incorrect - Skip to transom
                cmbTransom.SelectedIndex = 0
                cmbTransom.Enabled = False
            End If
        ElseIf sender.name = "txtDH" AndAlso sender.text <> oldHeight Then
            ' Only runs when the down height really changed: the 3rd hinge moves to half the panel
            ' height via RoundUp16 and the handle is recentred.
            txt3rd.Text = RoundUp16(DoorPanel.glassLite.panel.panelheight / 2)
            txtPB.Text = centerHandle()
        End If

        ' Handle edge and bottom edits reach the stored options only while OK_toMaintain is set.
        If sender.name = "txtPE" And OK_toMaintain Then optHandleEdge = txtPE.Text
        If sender.name = "txtPB" And OK_toMaintain Then optHandleBottom = txtPB.Text

        Display()
    End Sub

    ''' <summary>
    ''' Transom is offered only on hinge doors whose up height exceeds the down height by more than
    ''' 5: 90 vs 84 enables it, 88 vs 84 disables it and resets it to index 0.
    ''' </summary>
    Private Sub txtUH_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUH.TextChanged, txtDH.TextChanged

        '2) Up Height - Down Height > 5 = Transom Panel Option turned on 
        If dbl(txtUH.Text) - dbl(txtDH.Text) > 5 And DrType = DrTypes.Hinge Then
            '3) Activate Transom Panel Option
            cmbTransom.Enabled = True
        Else
            '3) De-Activate Transom Panel Option
            cmbTransom.Enabled = False
            cmbTransom.SelectedIndex = 0
        End If

    End Sub

    Private Sub CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles ck3Hinge.CheckedChanged, ckHook.CheckedChanged, ckAlt.CheckedChanged, ckAdj.CheckedChanged, _
    ckNORREVO.CheckedChanged, ckHandleLeft.CheckedChanged, ckFabDoor.CheckedChanged, ckTwoPoints.CheckedChanged

        ' Mirrors the check box into optNORREVO.
        If sender.name = "ckNORREVO" Then optNORREVO = sender.checked


        '3rd Hinge Options
        txt3rd.Visible = ck3Hinge.Checked
        ' Skipped while loading, so a loaded 3rd-hinge position is kept; afterwards it is reset
        ' only when ck3Hinge itself changes.
        If Not Loading AndAlso frmLoaded Then
            If sender.name = "ck3Hinge" Then txt3rd.Text = RoundUp16(DoorPanel.glassLite.panel.panelheight / 2)
        End If

        setPanels()
        Display()
    End Sub


    Private Sub DropDown_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOptionGL.SelectedIndexChanged _
    , cmbHingePivot.SelectedIndexChanged, cmbPanelInstallB.SelectedIndexChanged, cmbOptionTop.SelectedIndexChanged, cmbHole.SelectedIndexChanged _
    , cmbPanelInstallW.SelectedIndexChanged, cmbBackPlate.SelectedIndexChanged

        'Alt proccess is not needing to be performed most of the time, 
        'therefore make sure this section is only run when needed
        ' -> CRITICAL start up section <-
        DrType = cmbHingePivot.SelectedIndex
        ' Selected indexes are assigned straight to DrType and GlassThick, so list order must
        ' match the enum values compared against below.
        GlassThick = cmbOptionGL.SelectedIndex
        If DrType = DrTypes.Pivot Then
            ' Unchecking fires CheckBox_CheckedChanged, which runs setPanels and Display before
            ' this handler continues.
            ck3Hinge.Checked = False 'turn off the 3rd pivot point in shower pivot doors
            ck3Hinge.Visible = False
        Else
            ck3Hinge.Visible = True
        End If

        'Use object.OK_toMaintain so the custom default settings are not overwritten by windows form default settings 
        If sender.name = "cmbBackPlate" And OK_toMaintain Then
            ' Applied only when the back plate changes with OK_toMaintain set; the model check is
            ' by exact text.
            If custDefaultHDMM Then ckAlt.Checked = True 'Turn on ADA alternate when a handle is jamb mounted
            If cmbHngPivModel.Text = "Maxum / Square" Then ckAdj.Checked = True 'Set custom bp handle height for maxum / Square
        End If

        If sender.name = "cmbHole" And OK_toMaintain Then
            optHandleHole = cmbHole.SelectedItem
        End If

        If sender.name = "cmbOptionTop" And OK_toMaintain Then
            ' Tag still holds the previous top option here, because it is updated only afterwards;
            ' leaving a Soffit option for one of the first three clears the top outages.
            If InStr(cmbOptionTop.Tag, "Soffit") > 0 And cmbOptionTop.SelectedIndex < 3 Then
                'remove all soffit top outages when something else selected
                resetTopOutages()
            End If
        End If

        ' Saves the current text for the Soffit check on the next change.
        cmbOptionTop.Tag = cmbOptionTop.Text
        If sender.name = "cmbBackPlate" Then
            ' Jamb Mount forces the striker seal: inline full-height strikes replace only noSeal
            ' or softLegSeal with halfByHalf, and all others end as halfByHalf.
            If cmbBackPlate.Text = "Jamb Mount" Then  'Install Bottom
                If doorStrikesFullHeightInline() Then '30 or smaller doors 
                    If optDoorStriker = sealOpt.noSeal Or optDoorStriker = sealOpt.softLegSeal Then
                        optDoorStriker = sealOpt.halfByHalf
                    End If
                Else
                    If optDoorStriker <> sealOpt.halfByHalf Then optDoorStriker = sealOpt.halfByHalf
                End If
            End If
        End If

        setPanels()

        Display()
    End Sub

    ''' <summary>
    ''' Clears the top level labels and moves their level offsets into panel heights. Offsets are
    ''' summed in index order: pHeight gets the sum of the earlier panels and pHeight2 the sum
    ''' including the current one. For left offsets 1 then 2, panel 0 gets +0/+1 and panel 1 gets
    ''' +1/+3. Right panels also add the top label's value s. RightPanel is indexed by LeftPanel's
    ''' upper bound.
    ''' </summary>
    Private Sub resetTopOutages()
        Dim s As Single
        s = m3dPanel.levVal(lblLevT.Text)
        lblLevT.Text = "Level"
        Dim lstSL As Single
        Dim rstSL As Single
        For i = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then
                LeftPanel(i).pHeight += lstSL
                lstSL += m3dPanel.levVal(LeftPanel(i).levelS1)
                LeftPanel(i).pHeight2 += lstSL
                LeftPanel(i).levelS1 = "Level"
            End If

            If RightPanel(i) IsNot Nothing Then
                RightPanel(i).pHeight += s + rstSL
                rstSL += m3dPanel.levVal(RightPanel(i).levelS1)
                RightPanel(i).pHeight2 += s + rstSL
                RightPanel(i).levelS1 = "Level"
            End If
        Next
    End Sub

    ''' <summary>
    ''' cmbHingePivot is also handled by DropDown_SelectedIndexChanged, so one change runs both
    ''' handlers.
    ''' </summary>
    Private Sub hardware_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHingePivot.SelectedIndexChanged _
    , cmbTransom.SelectedIndexChanged, cmbStdHeavy.SelectedIndexChanged, cmbHngPivModel.SelectedIndexChanged _
    , cmbGlass.SelectedIndexChanged, cmbColor.SelectedIndexChanged
        If sender.name = "cmbGlass" Then
            resetPanelGlass()

        End If

        If sender.name = "cmbTransom" Then
            ' Transom choice is stored by index.
            optTransom = sender.selectedindex
        End If

        'Set the form for the hinge type - hinge or pivot - that is selected
        ' ** use customized SetForm_DefaultHinge subroutine if set by the user
        If sender.name = "cmbHingePivot" Then
            If cmbHingePivot.Text = "Hinge" Then
                ' Applies the user's saved default for the chosen door type.
                SetForm_DefaultHinge(custDefaultHinge)
            Else
                SetForm_DefaultHinge(custDefaultPivot)
            End If
        End If

        'Show products that are available for cmbStdHeavy and cmbHngPivModel
        If sender.name = "cmbStdHeavy" And Not loadingDefaultHinge Then
            loadHardwareOptions()
        End If

        If sender.name = "cmbHngPivModel" And Not loadingDefaultHinge Then
            LoadBackPlateOptions()
        End If

        Display()
    End Sub
    Private Sub resetPanelGlass()

        ' Copies the glass colour to every existing panel on both sides; RightPanel shares
        ' LeftPanel's bound.
        For i = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then LeftPanel(i).pGlColor = cmbGlass.Text
            If RightPanel(i) IsNot Nothing Then RightPanel(i).pGlColor = cmbGlass.Text
        Next

    End Sub
    ''' <summary>
    ''' Hinge/pivot index 0 shows the hinge models and the back-plate box, and index 1 shows the
    ''' pivot models with the box hidden. Standard duty drops a fourth back-plate entry when four
    ''' exist, and heavy duty adds Jamb Mount when three exist.
    ''' </summary>
    Public Sub loadHardwareOptions()
        With cmbHngPivModel
            .Items.Clear()
            If cmbHingePivot.SelectedIndex = 0 Then
                cmbBackPlate.Visible = True
                lblBP.Visible = True
                If cmbStdHeavy.SelectedIndex = 0 Then
                    .Items.Add("Washington / Square")
                    .Items.Add("Washington / Beveled")
                    .Items.Add("Geneva / Square")
                    .Items.Add("Pinnacle / Beveled")
                    If cmbBackPlate.Items.Count = 4 Then cmbBackPlate.Items.RemoveAt(3)

                Else
                    .Items.Add("Lincoln / Square")
                    .Items.Add("Lincoln / Beveled")
                    .Items.Add("Maxum / Square")
                    .Items.Add("Vienna / Square")
                    If cmbBackPlate.Items.Count = 3 Then cmbBackPlate.Items.Add("Jamb Mount")

                End If

            Else
                cmbBackPlate.Visible = False
                lblBP.Visible = False
                If cmbStdHeavy.SelectedIndex = 0 Then
                    .Items.Add("Roosevelt / Beveled")
                    .Items.Add("EasyLock / Beveled")
                    .Items.Add("Prima / Beveled")

                Else
                    .Items.Add("Roosevelt / Square")
                    .Items.Add("Roosevelt / Beveled")

                End If

            End If


            ' Selecting the first model fires cmbHngPivModel's change, which rebuilds the
            ' back-plate list unless loadingDefaultHinge is set.
            .SelectedIndex = 0
        End With

    End Sub
    ''' <summary>
    ''' Back plates depend on the exact model text. Every hinge model from loadHardwareOptions has a
    ''' branch, so the list is never empty when index 0 is set; pivot doors get hidden GTC/GTW
    ''' entries.
    ''' </summary>
    Public Sub LoadBackPlateOptions()
        With cmbBackPlate
            .Items.Clear()
            If cmbHingePivot.SelectedIndex = 0 Then
                .Visible = True
                lblBP.Visible = True

                If cmbHngPivModel.SelectedItem = "Washington / Square" Then
                    .Items.Add("Full Plate")
                    .Items.Add("Short Plate")
                    .Items.Add("Offset Plate")

                ElseIf cmbHngPivModel.SelectedItem = "Washington / Beveled" Then
                    .Items.Add("H Back")
                    .Items.Add("Offset Plate")

                ElseIf cmbHngPivModel.SelectedItem = "Geneva / Square" Then
                    .Items.Add("Full Plate")

                ElseIf cmbHngPivModel.SelectedItem = "Pinnacle / Beveled" Then
                    .Items.Add("H Back")

                ElseIf cmbHngPivModel.SelectedItem = "Lincoln / Square" Then
                    .Items.Add("Short Plate")
                    .Items.Add("Full Plate")
                    .Items.Add("Offset Plate")
                    .Items.Add("Jamb Mount")

                ElseIf cmbHngPivModel.SelectedItem = "Lincoln / Beveled" Then
                    .Items.Add("H Back")

                ElseIf cmbHngPivModel.SelectedItem = "Maxum / Square" Then
                    .Items.Add("Short Plate")

                ElseIf cmbHngPivModel.SelectedItem = "Vienna / Square" Then
                    .Items.Add("Full Plate")

                End If

                .SelectedIndex = 0
            Else
                .Visible = False
                lblBP.Visible = False
                .Items.Add("GTC")
                .Items.Add("GTW")
                .SelectedIndex = 0
            End If
        End With
    End Sub


    ''' <summary>
    ''' Rebuilt each time the list opens. iInch comes from doorHeightDeduct(1, 2) when up exceeds
    ''' down, else (1, 1).
    ''' </summary>
    Private Sub cmbStock_DropDown(sender As Object, e As EventArgs) Handles cmbStock.DropDown
        Dim iInch As Single 'inches of extra material
        If dbl(txtUH.Text) > dbl(txtDH.Text) Then
            iInch = mPacificGlassCalculation.doorHeightDeduct(1, 2)
        Else
            iInch = mPacificGlassCalculation.doorHeightDeduct(1, 1)
        End If

        cmbStock.Items.Clear()
        ' Stock sizes are offered only for glass option other than index 1, Clear glass and an 8
        ' pull size; otherwise the list stays empty.
        If Not cmbOptionGL.SelectedIndex = 1 AndAlso optGLColor = "Clear" AndAlso txtPS.Text = 8 Then

            If DrType = DrTypes.Hinge Then
                ' Standard duty needs fab D or K and gives three 28-wide heights; heavy duty needs
                ' A or M and adds the same heights at 34 wide.
                If optStdHeavy = "Standard" And (lblFab.Text = "D" Or lblFab.Text = "K") Then
                    'do 28" x ### door hieghts
                    cmbStock.Items.Add("28 x " & Frac(71.5625 + iInch) & " : 8"" Pull")
                    cmbStock.Items.Add("28 x " & Frac(75.5625 + iInch) & " : 8"" Pull")
                    cmbStock.Items.Add("28 x " & Frac(79.5625 + iInch) & " : 8"" Pull")

                ElseIf optStdHeavy = "Heavy Duty" And (lblFab.Text = "A" Or lblFab.Text = "M") Then
                    'do 28" & 34" x ### door heights 
                    cmbStock.Items.Add("28 x " & Frac(71.5625 + iInch) & " : 8"" Pull")
                    cmbStock.Items.Add("28 x " & Frac(75.5625 + iInch) & " : 8"" Pull")
                    cmbStock.Items.Add("28 x " & Frac(79.5625 + iInch) & " : 8"" Pull")

                    cmbStock.Items.Add("34 x " & Frac(71.5625 + iInch) & " : 8"" Pull")
                    cmbStock.Items.Add("34 x " & Frac(75.5625 + iInch) & " : 8"" Pull")
                    cmbStock.Items.Add("34 x " & Frac(79.5625 + iInch) & " : 8"" Pull")

                End If

            ElseIf DrType = DrTypes.Pivot Then
                ' Pivot stock uses .5 base heights and adds an 82 height with an 8x20 pull.
                If optStdHeavy = "Standard" And lblFab.Text = "E" Then
                    cmbStock.Items.Add("28 x " & Frac(71.5 + iInch) & " : 8"" Pull")
                    cmbStock.Items.Add("28 x " & Frac(75.5 + iInch) & " : 8"" Pull")
                    cmbStock.Items.Add("28 x " & Frac(79.5 + iInch) & " : 8"" Pull")
                    cmbStock.Items.Add("28 x " & Frac(82 + iInch) & " : 8x20 Pull")

                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Width is the text before the first "x" in an item such as "28 x ... : 8" Pull", trimmed and
    ''' converted by Decm.
    ''' </summary>
    Private Function readWidth() As String
        Dim i As Integer
        i = InStr(cmbStock.SelectedItem, "x") - 1
        Return Decm(_Left(cmbStock.SelectedItem, i).Trim)

    End Function

    ''' <summary>
    ''' Height is the text after the "x" in the part before ":"; InStr is 1-based, so +1 starts Mid
    ''' just past the x.
    ''' </summary>
    Private Function readHeight() As String
        Dim ss() As String = Split(cmbStock.SelectedItem, ":")
        Dim i As Integer = InStr(ss(0), "x") + 1
        Return Decm(Mid(ss(0), i).Trim)

    End Function


    ''' <summary>
    ''' Equal heights: both become the stock height and panels shift, e.g. 80 to 84 gives
    ''' AdjustPanelHeights(4). Up taller but not above stock: both are set to stock. Up above stock:
    ''' only width and down height change, keeping the transom gap.
    ''' </summary>
    Private Sub cmbStock_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStock.SelectedIndexChanged
        Dim sW, sH As String
        If Not cmbStock.SelectedIndex < 0 Then

            sW = readWidth()
            sH = readHeight()

            If dbl(txtDH.Text) = dbl(txtUH.Text) Then
                oldHeight = txtUH.Text
                txtDW.Text = sW
                txtDH.Text = sH
                txtUH.Text = sH
                AdjustPanelHeights(CSng(dbl(txtUH.Text) - CDbl(oldHeight)))

            ElseIf dbl(txtDH.Text) < dbl(txtUH.Text) And dbl(txtUH.Text) <= dbl(sH) Then
                oldHeight = txtUH.Text
                txtDW.Text = sW
                txtDH.Text = sH
                txtUH.Text = sH
                AdjustPanelHeights(CSng(dbl(txtUH.Text) - CDbl(oldHeight)))

            ElseIf dbl(txtDH.Text) < dbl(txtUH.Text) And dbl(txtUH.Text) > dbl(sH) Then
                txtDW.Text = sW
                txtDH.Text = sH

            End If

            'Handle Center Line - Default to C Pulls - For balancing existing handle models 28 x 84 and C-pull
            If Not Loading Then
                ' For pivot doors with deluxe hinges, a 28 x 84 stock size gets the combo handle
                ' and other sizes get the 8 C-pull.
                If DrType = DrTypes.Pivot And HngType = HingeTypes.DeluxeHinge Then
                    If sW = 28 And sH = 84 Then
                        cmbHandle.Text = "8- 20 C-Pull Combo"
                    Else
                        'diff handles dimensions 
                        cmbHandle.Text = "8 C-Pull"
                    End If
                End If
            End If
        End If

        txtPB.Text = centerHandle()
        'change door 
        cmbStock.SelectedIndex = -1
        Display()
    End Sub

    ''' <summary>
    ''' Pull space is the down height minus doorHeightDeduct. Above 79.5625 the centre is pinned at
    ''' RoundUp16(39.78125), half of 79.5625; otherwise it is RoundUp16 of half the space. Half the
    ''' pull width (txtPS) is then subtracted, e.g. space 70 with an 8 pull gives RoundUp16(35)
    ''' minus 4.
    ''' </summary>
    Public Function centerHandle() As Double
        'Handle Dimesions - C Pulls
        Dim iPull, iExt, iPH As Double
        iExt = mPacificGlassCalculation.doorHeightDeduct(txtDH.Text, txtUH.Text)
        iPull = txtDH.Text - iExt
        'read the value of txtPS.text - handle width of the pull
        'if the door (overall) is 20 + then set the handle on the 20" level
        If iPull > 79.5625 Then 'Handles start at 20 inches
            iPH = RoundUp16(39.78125) - txtPS.Text / 2
        ElseIf iPull > 0 Then 'Bottom Pulls
            'figure out the center of the door / or opening
            'determine the center of the pull -- decrease the handle width by 50% -- round the direction handle needs to move
            iPH = RoundUp16(iPull / 2) - txtPS.Text / 2
        End If
        ' Returns 0 when the pull space is 0 or less, since iPH is never assigned.
        Return iPH


    End Function

End Class
