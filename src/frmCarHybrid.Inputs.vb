' Handles the form's input controls: edits to text boxes, check boxes and drop-downs update shared
' option values and the LeftPanel and RightPanel arrays, and most handlers then call Display to
' redraw. Unit-height changes go through AdjustPanelHeights, which shifts every stored panel by
' the new height minus oldHeight and then resets oldHeight, so oldHeight must hold the previous
' unit height before each change. New panels come from the frmAddPanel dialog, which fills the
' first empty slot on one side. Menu items open dialogs, dispose them and redisplay, or hand off
' to the save, import and reset routines.
Option Strict Off
Option Explicit On
Partial Public Class frmCarHybrid
    Inherits System.Windows.Forms.Form

    Public OK_toMaintain As Boolean ' Prevent Hardware changes when loading file
    Dim unit As String
    ''' <summary>
    ''' True only while the handle check box is being set back in code, so the CheckedChanged event
    ''' that this raises skips the prompt and panel deletion.
    ''' </summary>
    Dim revertingHandle As Boolean

    ''' <summary>
    ''' txtMultiplier is wired through TextChanged rather than LostFocus, so this handler also runs
    ''' on every keystroke in that box.
    ''' </summary>
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPS.LostFocus, txtPE.LostFocus, txtTB.LostFocus, txtPB.LostFocus,
        txtDH.LostFocus, txtUH.LostFocus, txtDW.LostFocus, txtTotal.LostFocus, tPO.Leave, tBuilder.Leave, txtMultiplier.TextChanged
        ' A unit height below the door height is rejected by copying the door height back. When it
        ' is accepted, panels shift by the difference from oldHeight: oldHeight 72 and a new entry
        ' of 74 give d = 2, so each panel's pHeight, pHeight2 and uHeight grow by 2.
        If sender.name = "txtUH" Then
            If dbl(txtUH.Text) >= dbl(txtDH.Text) Then
                Dim d As Single = (dbl(sender.text) - dbl(oldHeight))
                AdjustPanelHeights(d)
            Else
                txtUH.Text = txtDH.Text
            End If
        ElseIf sender.name = "txtDH" AndAlso sender.text <> oldHeight Then
            txtPB.Text = centerHandle()
        End If
        ' Handle edge and bottom values are copied into the stored options only while
        ' OK_toMaintain is True.
        If sender.name = "txtPE" And OK_toMaintain Then optHandleEdge = txtPE.Text
        If sender.name = "txtPB" And OK_toMaintain Then optHandleBottom = txtPB.Text
        Display()
    End Sub
    Private Sub CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckFabDoor.CheckedChanged, ckNORREVO.CheckedChanged, ckTwoPoints.CheckedChanged, ck3Hinge.CheckedChanged,
        ckHandleLeft.CheckedChanged
        If sender.name = "ckNORREVO" Then optNORREVO = sender.checked
        ' Checking Left clears every RightPanel slot, and unchecking clears every LeftPanel slot.
        ' The prompt appears only when slot 0 of the side being cleared is occupied.
        If sender.name = "ckHandleLeft" And Not revertingHandle Then
            If ckHandleLeft.Checked = True And RightPanel(0) IsNot Nothing Then
                If MsgBox("Are you sure you want change handle location?" & vbCrLf & "This will delete any panels on the hinge side of the unit!", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    For i As Integer = 0 To UBound(RightPanel)
                        RightPanel(i) = Nothing
                    Next i
                Else
                    ' Declining puts the box back. That raises this event again, and the nested
                    ' call skips this block but still runs setPanels and Display.
                    revertingHandle = True
                    ckHandleLeft.Checked = False
                    revertingHandle = False
                End If
            ElseIf ckHandleLeft.Checked = False And LeftPanel(0) IsNot Nothing Then
                If MsgBox("Are you sure you want change handle location?" & vbCrLf & "This will delete any panels on the hinge side of the unit!", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    For i As Integer = 0 To UBound(LeftPanel)
                        LeftPanel(i) = Nothing
                    Next i
                Else
                    revertingHandle = True
                    ckHandleLeft.Checked = True
                    revertingHandle = False
                End If
            End If
        End If
        ' setPanels runs after every change to any of these check boxes, not only the handle box.
        setPanels()
        Display()
    End Sub
    ''' <summary>
    ''' Index 0 maps to All_38 and 1 to All_12. Any other index, including -1 when nothing is
    ''' selected, leaves the result at the enum's zero value.
    ''' </summary>
    Private Function setGlassThick(ByVal i As Integer) As UnitGL
        If i = 0 Then
            setGlassThick = UnitGL.All_38
        ElseIf i = 1 Then
            setGlassThick = UnitGL.All_12
        End If
    End Function

    Private Sub DropDown_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOptionGL.SelectedIndexChanged,
        cmbOptionTop.SelectedIndexChanged, cmbHole.SelectedIndexChanged, cmbFace.SelectedIndexChanged, cmbCurb.SelectedIndexChanged,
        cmbPanelInstallW.SelectedIndexChanged, cmbPanelInstallB.SelectedIndexChanged
        ' GlassThick is recomputed from cmbOptionGL whichever drop-down raised the event.
        GlassThick = setGlassThick(cmbOptionGL.SelectedIndex)
        ' HngFace is stored one-based, so list index 0 becomes 1.
        If OK_toMaintain = True Then HngFace = cmbFace.SelectedIndex + 1
        If sender.name = "cmbHole" And OK_toMaintain Then optHandleHole = cmbHole.SelectedItem
        cmbOptionTop.Tag = cmbOptionTop.Text
        setPanels()
        Display()
    End Sub

    Private Sub hardware_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGlass.SelectedIndexChanged, cmbColor.SelectedIndexChanged, cmbDoor.SelectedIndexChanged
        ' A new glass choice is pushed to every existing panel, overwriting any per-panel glass
        ' colour.
        If sender.name = "cmbGlass" Then resetPanelGlass()
        Display()
    End Sub
    Private Sub resetPanelGlass()
        ' The loop bound comes from LeftPanel, but RightPanel is indexed with the same i, so
        ' RightPanel needs at least as many slots as LeftPanel.
        For i As Integer = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then LeftPanel(i).pGlColor = cmbGlass.Text
            If RightPanel(i) IsNot Nothing Then RightPanel(i).pGlColor = cmbGlass.Text
        Next i
    End Sub
    ''' <summary>
    ''' The stock list is rebuilt each time it opens. The door deduction uses doorHeightDeduct(1, 2)
    ''' when the unit is taller than the door and doorHeightDeduct(1, 1) otherwise.
    ''' </summary>
    Private Sub cmbStock_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStock.DropDown
        Dim deductDoor As Single
        deductDoor = 0
        If dbl(txtUH.Text) > dbl(txtDH.Text) Then
            deductDoor = mCarHybridGlassCalc.doorHeightDeduct(1, 2)
        Else
            deductDoor = mCarHybridGlassCalc.doorHeightDeduct(1, 1)
        End If
        cmbStock.Items.Clear()
        ' Sizes are offered only for Clear glass, a top/bottom value of 0 and a pull size of 6. In
        ' every other case the list stays empty.
        If optGLColor = "Clear" Then
            If txtTB.Text = 0 Then
                If txtPS.Text = 6 Then
                    cmbStock.Items.Add("30 x " & Frac(67.75 + deductDoor))
                    cmbStock.Items.Add("30 x " & Frac(68.75 + deductDoor))
                    cmbStock.Items.Add("30 x " & Frac(72.75 + deductDoor))
                    cmbStock.Items.Add("30 x " & Frac(76.75 + deductDoor))
                End If
            End If
        End If
    End Sub

    Private Function readWidth() As String
        ' The width is the text before the "x". For "30 x 68", InStr returns 4, so the first 3
        ' characters "30 " are taken, trimmed and passed to Decm.
        Dim location As Integer = InStr(cmbStock.SelectedItem, "x") - 1
        readWidth = Decm(_Left(cmbStock.SelectedItem, location).Trim)
    End Function
    Private Function readHeight() As String
        ' The height starts two characters after the "x". For "30 x 68" that is position 5, giving
        ' " 68" before trimming.
        Dim location As Integer = InStr(cmbStock.SelectedItem, "x") + 1
        readHeight = Decm(Mid(cmbStock.SelectedItem, location).Trim)
    End Function
    Private Sub cmbStock_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStock.SelectedIndexChanged
        If cmbStock.SelectedIndex >= 0 Then
            Dim dw As String = readWidth()
            Dim dh As String = readHeight()
            ' When door and unit heights match, both take the stock height and the panels shift by
            ' the change.
            If dbl(txtDH.Text) = dbl(txtUH.Text) Then
                oldHeight = txtUH.Text
                txtDW.Text = dw
                txtDH.Text = dh
                txtUH.Text = dh

                AdjustPanelHeights((dbl(txtUH.Text) - oldHeight))

            ElseIf dbl(txtDH.Text) < dbl(txtUH.Text) And dbl(txtUH.Text) <= dbl(dh) Then
                oldHeight = txtUH.Text
                txtDW.Text = dw
                txtDH.Text = dh
                txtUH.Text = dh

                AdjustPanelHeights((dbl(txtUH.Text) - oldHeight))
            ElseIf dbl(txtDH.Text) < dbl(txtUH.Text) And dbl(txtUH.Text) > dbl(dh) Then
                txtDW.Text = dw
                txtDH.Text = dh
            End If
        End If
        txtPB.Text = centerHandle()
        ' Clearing the selection lets the same size be picked again. It also raises this event a
        ' second time with index -1, which skips the size block but recentres the handle and
        ' redraws again.
        cmbStock.SelectedIndex = -1
        Display()
    End Sub
    Public Function centerHandle() As Double
        ' The usable height is the door height minus the door deduction, and the handle is centred
        ' on half of it, less half the pull size.
        Dim ht As Double = txtDH.Text - mCarHybridGlassCalc.doorHeightDeduct(txtDH.Text, txtUH.Text)
        ' Above 79.5625 the centre is fixed at half of that limit (39.78125). A height of 0 or
        ' less leaves the result at 0.
        If ht > 79.5625 Then
            centerHandle = RoundUp16(39.78125) - txtPS.Text / 2
        ElseIf ht <= 0 Then
        Else
            ' For example, ht = 70 with a pull size of 8 gives RoundUp16(35) - 4.
            Dim x As Double = RoundUp16(ht / 2) - txtPS.Text / 2
            centerHandle = x
        End If
    End Function

    Private Sub cmbHandle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHandle.SelectedIndexChanged
        ' The edge is set to 3 before the Select so that case 13 can override it with 2.
        If optHandlePosition = HandlePositions.System Then txtPE.Text = 3

        ' Both size boxes are locked here and unlocked only by cases 16, 17 and 18, which set
        ' Enabled from 1 (True).
        txtPS.Enabled = False
        txtTB.Enabled = False

        Select Case cmbHandle.SelectedIndex
            Case 0 'Pull
                txtPS.Text = 8
                txtTB.Text = 0
            Case 1 'Pull
                txtPS.Text = 8
                txtTB.Text = 0
            Case 2 'Pull
                txtPS.Text = 8
                txtTB.Text = 0
            Case 3 'Pull Bars
                txtPS.Text = 8
                txtTB.Text = 0
            Case 4 'Pull Bars
                txtPS.Text = 8
                txtTB.Text = 0
            Case 5 'Pull Bars
                txtPS.Text = 8
                txtTB.Text = 0
            Case 6 'Pull Bars
                txtPS.Text = 6
                txtTB.Text = 0
            Case 7 'Pull Bars
                txtPS.Text = 6
                txtTB.Text = 0
            Case 8 'Pull Bars
                txtPS.Text = 6
                txtTB.Text = 0
            Case 9 'Pull Bars
                txtPS.Text = 6
                txtTB.Text = 0
            Case 10 'Pull Bars
                txtPS.Text = 6
                txtTB.Text = 0
            Case 11 'Pull Bars
                txtPS.Text = 6
                txtTB.Text = 0
            Case 12 'Pivot Bars

                txtPS.Text = 8
                txtTB.Text = 20
            Case 13 'Tub Grip
                txtPS.Text = 0
                txtTB.Text = 24
                txtPE.Text = 2
            Case 14 'Tub Grip
                txtPS.Text = 24
                txtTB.Text = 0
            Case 15 'Other
                txtPS.Text = 0
                txtTB.Text = 0
            Case 16 'No Handle
                txtPS.Text = 6
                txtTB.Text = 0

                txtPS.Enabled = 1
            Case 17 'Clip On Handle
                txtPS.Text = 0
                txtTB.Text = 24

                txtTB.Enabled = 1
            Case 18 'Tub, Drilling
                txtPS.Text = 8
                txtTB.Text = 20

                txtPS.Enabled = 1
                txtTB.Enabled = 1
        End Select
        ' The bottom is recentred only after the pull size is set, because centerHandle reads
        ' txtPS.
        If optHandlePosition = HandlePositions.System Then txtPB.Text = centerHandle()
        If optHandlePosition = HandlePositions.System Then cmbHole.Text = "7/16"
        Display()
    End Sub

    Private Sub txtTotal_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotal.DoubleClick
        ' The total is recomputed from the door width by LevelOpening.
        txtTotal.Text = LevelOpening(txtDW.Text)
        Display()
    End Sub
    Private Sub txtUH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUH.DoubleClick
        ' The unit height is reset to the door height, and panels shift by the difference from
        ' oldHeight.
        txtUH.Text = txtDH.Text
        Dim d As Single = (dbl(sender.text) - dbl(oldHeight))
        AdjustPanelHeights(d)
        Display()
    End Sub
    Private Sub txtH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDH.DoubleClick
        ' Only the door text changes here. Panels are not adjusted and the handle is not
        ' recentred.
        txtDH.Text = txtUH.Text
        Display()
    End Sub
    'Following should be similar to frmFrameless
    Private Sub AdjustPanelHeights(ByVal htDif As Single)
        ' Every occupied slot on both sides gets htDif added to its three heights. oldHeight is
        ' reset to the current unit height even when htDif is 0, so the next delta is measured
        ' from here.
        If htDif <> 0 Then
            For i As Integer = 0 To UBound(LeftPanel)
                If LeftPanel(i) IsNot Nothing Then

                    LeftPanel(i).pHeight += htDif
                    LeftPanel(i).pHeight2 += htDif
                    LeftPanel(i).uHeight += htDif
                End If
                If RightPanel(i) IsNot Nothing Then

                    RightPanel(i).pHeight += htDif
                    RightPanel(i).pHeight2 += htDif
                    RightPanel(i).uHeight += htDif
                End If
            Next
        End If
        oldHeight = txtUH.Text
    End Sub
    Private Sub btnAddLeftPanel_Click(sender As Object, e As EventArgs) Handles btnAddLeftPanel.Click
        ' The first empty slot gets the new panel. The limit message appears only when the loop
        ' reaches the last slot and finds it filled.
        For i As Integer = 0 To UBound(LeftPanel)
            If i = UBound(LeftPanel) And LeftPanel(i) IsNot Nothing Then
                MsgBox(LeftPanel.Length & " panels to one side of the door allowed", MsgBoxStyle.Critical, "Max Panels")
                Exit For
            ElseIf LeftPanel(i) Is Nothing Then
                frmAddPanel.thisIndex = i
                frmAddPanel.thisLocation = m3dPanel.iLoc.iLeft
                frmAddPanel.thisThick = 0.375
                frmAddPanel.thisTotal = txtTotal.Text
                frmAddPanel.thisDoorW = txtDW.Text
                frmAddPanel.thisDoorH = txtDH.Text
                frmAddPanel.thisUnitH = txtUH.Text
                frmAddPanel.thisLevB = lblLev.Text
                frmAddPanel.limitHybrid = True
                frmAddPanel.ShowDialog()
                ' The slot takes whatever thisPanel the dialog holds, whether or not it was saved.
                LeftPanel(i) = frmAddPanel.thisPanel
                ' Only for a newly saved panel: a left wall that hasSpecialOutage reports is reset
                ' to Plumb with a plumb distance of 0.
                If frmAddPanel.editMode = False And frmAddPanel.saved Then
                    If m3dPanel.hasSpecialOutage(lblLW.Text) Then
                        lblLW.Text = "Plumb"
                        lblPlumbDistL.Text = "0"
                    End If
                    ' The panel in the slot before the new one has its left-edge hardware marked
                    ' for deletion. Changing i here is harmless because Exit For follows.
                    i -= 1
                    If i > -1 Then
                        If LeftPanel(i) IsNot Nothing Then
                            With LeftPanel(i)
                                For a As Integer = 0 To .mHardware.Length - 1
                                    If .mHardware(a).mHardwareLocation = PanelEdges.LeftEdge Then .mHardware(a).mHardwareType = pnlHardwareTypes.delete
                                Next
                            End With
                        End If
                    End If
                End If
                ' Disposing the default instance means the next use of frmAddPanel gets a fresh
                ' form.
                frmAddPanel.Dispose()
                Exit For
            End If
        Next i
        Display()
    End Sub
    ''' <summary>
    ''' This mirrors the left-side handler, using RightPanel, the right wall labels and right-edge
    ''' hardware.
    ''' </summary>
    Private Sub btnAddRightPanel_Click(sender As Object, e As EventArgs) Handles btnAddRightPanel.Click
        For i As Integer = 0 To UBound(RightPanel)
            If i = UBound(RightPanel) And RightPanel(i) IsNot Nothing Then
                MsgBox(RightPanel.Length & " panels to one side of the door allowed", MsgBoxStyle.Critical, "Max Panels")
                Exit For
            ElseIf RightPanel(i) Is Nothing Then
                frmAddPanel.thisIndex = i
                frmAddPanel.thisLocation = m3dPanel.iLoc.iRight
                frmAddPanel.thisThick = 0.375
                frmAddPanel.thisTotal = txtTotal.Text
                frmAddPanel.thisDoorW = txtDW.Text
                frmAddPanel.thisDoorH = txtDH.Text
                frmAddPanel.thisUnitH = txtUH.Text
                frmAddPanel.thisLevB = lblLev.Text
                frmAddPanel.limitHybrid = True
                frmAddPanel.ShowDialog()
                RightPanel(i) = frmAddPanel.thisPanel
                If frmAddPanel.editMode = False And frmAddPanel.saved Then
                    If m3dPanel.hasSpecialOutage(lblRW.Text) Then
                        lblRW.Text = "Plumb"
                        lblPlumbDistR.Text = "0"
                    End If
                    i -= 1
                    If i > -1 Then
                        If RightPanel(i) IsNot Nothing Then
                            With RightPanel(i)
                                For a As Integer = 0 To .mHardware.Length - 1
                                    If .mHardware(a).mHardwareLocation = PanelEdges.RightEdge Then .mHardware(a).mHardwareType = pnlHardwareTypes.delete
                                Next
                            End With
                        End If
                    End If
                End If
                frmAddPanel.Dispose()
                Exit For
            End If
        Next i
        Display()
    End Sub

    Private Sub mnuConvertDirect_Click(sender As Object, e As EventArgs) Handles mnuToDirect.Click
        saveAsDirectGlass()
    End Sub

    Private Sub mnuExport_Click(sender As Object, e As EventArgs) Handles mnuExport.Click
        ' Export is blocked while hasErrors reports problems.
        If hasErrors(False) Then Exit Sub
        saveCarHybrid()

    End Sub
    Private Sub mnuImport_Click(sender As Object, e As EventArgs) Handles mnuImport.Click
        mCarHybrid.openCarHybrid()
    End Sub
    Private Sub mnuReset_Click(sender As Object, e As EventArgs) Handles mnuReset.Click
        ' The stored unit is reset before the defaults are reloaded into the controls.
        mCarHybrid.CarHybridReset()
        loadDefaults()
        Display()
    End Sub
    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        Close()
        MyBase.Dispose()
    End Sub
    Private Sub mnuSettings_Click(sender As Object, e As EventArgs) Handles mnuSettings.Click
        frmSettings.ShowDialog()
        frmSettings.Dispose()
        Display()
    End Sub
    Private Sub mnuOptions_Click(sender As Object, e As EventArgs) Handles mnuOptions.Click
        frmCarHybOptions.ShowDialog()
        frmCarHybOptions.Dispose()
        Display()
    End Sub
    Private Sub mnuDeductions_Click(sender As Object, e As EventArgs) Handles mnuDeductions.Click
        frmDeductions.showPnlHeavy = False
        frmDeductions.ShowDialog()
        frmDeductions.Dispose()
        Display()
    End Sub
    Private Sub mnuAttach_Click(sender As Object, e As EventArgs) Handles mnuAttach.Click
        ' The unit is saved before attachments are opened. Afterwards the menu caption shows the
        ' attachment count for SerialNum.
        saveThis(True)
        frmAttach.OK_toMaintain = OK_toMaintain
        frmAttach.ShowDialog()
        frmAttach.Dispose()
        mnuAttach.Text = "Attachments(" & mDataSQL.dbAttachCount(SerialNum) & ")"
    End Sub
    Private Sub mnuViewGlass_Click(sender As Object, e As EventArgs) Handles mnuViewGlass.Click
        ' Errors block the view unless Programmer() is True. Parts are recalculated first so the
        ' dialog reflects the current inputs.
        If hasErrors(False) And Not Programmer() Then Exit Sub
        CalculateCarHybridParts()
        frmGlassView.ShowDialog()
        frmGlassView.Dispose()
        Display()
    End Sub
    Private Sub mnuViewBom_Click(sender As Object, e As EventArgs) Handles mnuViewBom.Click
        ' The same gate and recalculation apply before the bill of materials is shown.
        If hasErrors(False) And Not Programmer() Then Exit Sub
        CalculateCarHybridParts()
        frmBomView.ShowDialog()
        frmBomView.Dispose()
        Display()
    End Sub

End Class
