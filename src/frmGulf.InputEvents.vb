' Turns mouse drags and wheel moves on PB1 into camera rotation, pan and zoom, and turns edits to
' the door size, bar, hole, glass and stock-size controls into updated field values, panel arrays
' and a redraw through Display. centerHandle recomputes the P.B. and P.E. fields from the door
' height, width, bar and hole values, and most handlers call it after changing those inputs.
' oldHeight is shared state: it is captured when txtDH gains focus, used to work out the height
' difference that AdjustPanelHeights adds to every LeftPanel and RightPanel entry, and then reset
' to the new height. Several handlers serve more than one control and branch on sender.name.
Partial Public Class frmGulf
    Inherits System.Windows.Forms.Form

#Region "PB1_MouseMove"
    ''' <summary>
    ''' Location of the last mouse press; drag offsets are measured from it rather than from the
    ''' previous move, so each drag sets absolute camera values.
    ''' </summary>
    Private mouseD As Point
    Private Sub PB1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB1.MouseMove, PB1.MouseWheel
        Dim R, U, W, V As Single
        R = mouseD.X : U = mouseD.Y : W = e.X : V = e.Y
        ' Returns when no button is down, Shift is not held and the wheel did not turn; with Shift
        ' held and no button the handler still redraws.
        If e.Button = System.Windows.Forms.MouseButtons.None And Control.ModifierKeys <> Keys.Shift And e.Delta = 0 Then Exit Sub
        Dim RU, UU, WU As Single
        With Camera
            Select Case e.Button
                Case MouseButtons.Left
                    ' A left drag rotates: the vertical offset times 0.02 becomes rx, so a 50 px
                    ' drag down gives 1.0, while 60 px gives 1.2, which fails the open range, and
                    ' rx keeps its last value.
                    RU = (V - U) * 0.02
                    If RU > -0.3 And RU < 1.2 Then .rx = RU
                    ' The horizontal offset is reversed (press minus current) and accepted
                    ' strictly inside ±3, that is, drags shorter than 150 px.
                    UU = (R - W) * 0.02
                    If UU > -3 And UU < 3 Then .ry = UU
                Case MouseButtons.Right
                    ' A right drag pans: offsets times 10 must stay strictly inside ±8 FOV
                    ' horizontally and ±5 FOV vertically, so with FOV 30, X accepts values up to
                    ' ±240 (a 23 px drag).
                    WU = (W - R) * 10
                    If WU > (0 - .FOV * 8) And WU < .FOV * 8 Then .X = WU
                    UU = (V - U) * 10
                    If UU > (0 - .FOV * 5) And UU < .FOV * 5 Then .Y = UU
            End Select
            ' Any nonzero delta converts to True here.
            If e.Delta Then
                ' Z is set from wheelP as it stood before this event; this event's delta is added
                ' below and only affects the next wheel event.
                WU = wheelP
                If WU > (0 - .FOV * 10) And WU < .FOV * 10 Then .Z = .FOV * 10 + WU
                ' And binds tighter than Or, so wheelP grows only while below 1500 on forward
                ' turns and shrinks only while above -1100 on backward turns; one step can pass
                ' the limit, for example 1440 + 120 = 1560.
                If wheelP < 1500 And e.Delta > 0 Or wheelP > -1100 And e.Delta < 0 Then wheelP += e.Delta
            End If
        End With
        Draw(Shower)
        ' Counts redraws by parsing and rewriting the label's own text.
        lblCount.Text = CInt(lblCount.Text) + 1
    End Sub

    Private Sub PB1_MouseDown(sender As Object, e As MouseEventArgs) Handles PB1.MouseDown
        mouseD = e.Location
    End Sub
#End Region

    Private Sub tPO_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tPO.DoubleClick, tBuilder.DoubleClick
        ' sender is late bound, so SelectAll runs on whichever of tPO or tBuilder was
        ' double-clicked.
        sender.SelectAll()
    End Sub

    Private oldHeight As String
    '-----Handles Possible Selection of Custom Height-----
    Private Sub txtUH_GotFocus(sender As Object, e As EventArgs) Handles txtDH.GotFocus
        ' Keeps the height shown before editing so TextBox_LostFocus can tell whether it changed
        ' and by how much.
        oldHeight = sender.Text
    End Sub

    '-----Sets Bar Values-----
    Private Sub TextBox_TextChanged(sender As Object, e As System.EventArgs) Handles txtDW.TextChanged
        If sender.name = "txtDW" Then
            Dim wd As Single : wd = mGlobal.dbl(txtDW.Text)
            ' Widths from 39 up to but not including 51 pick bar index 0, 51 and above pick index
            ' 1, and below 39 the bars are left alone; a changed index runs the cmbBarL and
            ' cmbBarR handlers, so a width of 48 gives TBL and TBR 18.
            If wd >= 39 And wd < 51 Then
                cmbBarL.SelectedIndex = 0
                cmbBarR.SelectedIndex = 0
            ElseIf wd >= 51 Then
                cmbBarL.SelectedIndex = 1
                cmbBarR.SelectedIndex = 1
            End If
            centerHandle()
        End If
    End Sub

    Private Sub TextBox_LostFocus(sender As Object, e As System.EventArgs) Handles tBuilder.Leave, tPO.Leave, txtTBL.LostFocus,
    txtTBR.LostFocus, txtPB.LostFocus, txtPSL.LostFocus, txtPEL.LostFocus, txtPSR.LostFocus, txtPER.LostFocus, txtDW.LostFocus,
    txtDH.LostFocus, txtTotal.LostFocus, txtMultiplier.TextChanged
        '-----If UH reflected-----
        If sender.name = "txtDH" AndAlso sender.text <> oldHeight Then
            ' oldHeight is a string converted implicitly for the subtraction; going from "76" to
            ' 80 adds 4 to each panel's heights, and AdjustPanelHeights then stores 80 as the new
            ' oldHeight.
            AdjustPanelHeights(dbl(txtDH.Text) - oldHeight)
            centerHandle()
        End If
        ' Every control listed in Handles redisplays on leave, whether or not its value changed.
        Display()
    End Sub

    Private Sub txtPER_DoubleClick(sender As Object, e As EventArgs) Handles txtPER.DoubleClick
        ' Recalculates only when a right top bar length is set, because with TBR at 0 centerHandle
        ' would give P.E. a fixed value.
        If dbl(txtTBR.Text) > 0 Then centerHandle()
    End Sub

    Private Sub txtPEL_DoubleClick(sender As Object, e As EventArgs) Handles txtPEL.DoubleClick
        If dbl(txtTBL.Text) > 0 Then centerHandle()
    End Sub

    Private Sub CheckBox_CheckedChanged(sender As Object, e As System.EventArgs) Handles ckButtGlaze.CheckedChanged,
    ckFabDoor.CheckedChanged, ckHandleLeft.CheckedChanged, ckNORREVO.CheckedChanged
        ' optNORREVO is updated before setPanels so the rebuilt panels see the new state.
        If sender.name = "ckNORREVO" Then optNORREVO = sender.checked
        ' Panels are rebuilt before Display so the drawing reflects the new checkbox state.
        setPanels()
        Display()
    End Sub

    '-----Sets Panels & Redraws-----
    Private Sub DropDown_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbHoleR.SelectedIndexChanged,
    cmbDoor.SelectedIndexChanged, cmbHoleL.SelectedIndexChanged
        setPanels()
        Display()
        ' A door change also recomputes P.B. and P.E., and the second Display shows those
        ' recomputed fields.
        If sender.name = "cmbDoor" Then
            centerHandle()
            Display()
        End If
    End Sub

    '-----Set the Glass for all panels-----
    Private Sub hardware_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbGlass.SelectedIndexChanged,
    cmbColor.SelectedIndexChanged
        ' Only a glass change rewrites the panels' glass; a color change only redisplays.
        If sender.name = "cmbGlass" Then resetPanelGlass()
        Display()
    End Sub
    Private Sub resetPanelGlass()
        ' RightPanel is indexed with LeftPanel's bounds, so both arrays must be at least the same
        ' length; empty slots are skipped.
        For i = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then LeftPanel(i).pGlColor = cmbGlass.Text
            If RightPanel(i) IsNot Nothing Then RightPanel(i).pGlColor = cmbGlass.Text
        Next
    End Sub

    Private Sub cmbStock_DropDown(sender As Object, e As EventArgs) Handles cmbStock.DropDown
        Dim hDeduct As Single : hDeduct = mGulfGlassCalc.doorHeightDeduct()
        ' The list is rebuilt each time it opens, from optGLColor, theVill and GulDoorOpt; clear
        ' glass with a framed door gives six sizes, with SemiFL14 or SemiFL38 four, theVill always
        ' gives five, and any other combination leaves it empty.
        cmbStock.Items.Clear()
        If optGLColor = "Clear" And theVill = False Then
            If GulDoorOpt = GulDoorOpts.Framed Then
                cmbStock.Items.Add("58-60 x 64")
                cmbStock.Items.Add("56-58 x 71")
                cmbStock.Items.Add("58-60 x 71")
                cmbStock.Items.Add("56-58 x 76")
                cmbStock.Items.Add("58-60 x 76")
                cmbStock.Items.Add("58-60 x 80")
            ElseIf GulDoorOpt = GulDoorOpts.SemiFL14 Or GulDoorOpt = GulDoorOpts.SemiFL38 Then
                cmbStock.Items.Add("58-60 x 64")
                cmbStock.Items.Add("58-60 x 71")
                cmbStock.Items.Add("58-60 x 76")
                cmbStock.Items.Add("58-60 x 80")
            End If
        ElseIf theVill = True Then
            cmbStock.Items.Add("58-60 x 55")
            cmbStock.Items.Add("58-60 x 64")
            cmbStock.Items.Add("58-60 x 71")
            cmbStock.Items.Add("58-60 x 76")
            cmbStock.Items.Add("58-60 x 80")
        End If
    End Sub
    '-----Width from SelectedItem-----
    Private Function readWidth() As String
        ' For "58-60 x 64", InStr finds the x at position 7, so X is 6; the text before it trims
        ' to "58-60", splits into 58 and 60, and the result is their average, 59.
        Dim X As Integer : X = InStr(cmbStock.SelectedItem, "x") - 1
        Dim all As String : all = _Left(cmbStock.SelectedItem, X).Trim
        Dim W() As String : W = Split(all, "-")
        Return (dbl(W(0)) + dbl(W(1))) / 2
    End Function
    '-----Height from SelectedItem-----
    Private Function readHeight() As String
        ' For "58-60 x 64", X is 8, so Mid yields " 64", which trims to "64" before Decm.
        Dim X As Integer : X = InStr(cmbStock.SelectedItem, "x") + 1
        Return Decm(Mid(cmbStock.SelectedItem, X).Trim)
    End Function
    Private Sub cmbStock_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStock.SelectedIndexChanged
        If cmbStock.SelectedIndex >= 0 Then
            Dim dW, dH As String : dW = readWidth() : dH = readHeight()
            txtDW.Text = dW
            If theVill = True Then txtTotal.Text = txtDW.Text
            txtDH.Text = dH
            ' Applies the jump from the height held in oldHeight, so moving from 76 to 64
            ' subtracts 12 from every panel's heights.
            AdjustPanelHeights(dbl(txtDH.Text) - oldHeight)
            '-----Set Bars-----
            If dW >= 39 And dW < 51 Then
                cmbBarL.SelectedIndex = 0
                cmbBarR.SelectedIndex = 0
            ElseIf dW >= 51 Then
                cmbBarL.SelectedIndex = 1
                cmbBarR.SelectedIndex = 1
            End If
        End If
        centerHandle()
        ' Clearing the selection lets the same size be picked again; it raises this handler once
        ' more, where the index guard skips parsing but centerHandle and Display run again.
        cmbStock.SelectedIndex = -1
        Display()
    End Sub

    '-----Sets P.B. (Panel to Bevel) & P.E. (Panel End)-----
    Public Sub centerHandle()
        ' Text converts implicitly; a zero or negative result leaves txtPB unchanged.
        Dim handHeight As Double : handHeight = txtDH.Text - mGulfGlassCalc.doorHeightDeduct()
        ' Above 81.375 the value is capped at RoundUp16 of 40.6875, exactly half of 81.375, so
        ' P.B. stops growing with the height.
        If handHeight > 81.375 Then
            txtPB.Text = RoundUp16(40.6875)
        ElseIf handHeight > 0 Then
            Dim numStr As Double : numStr = RoundUp16(handHeight / 2)
            txtPB.Text = numStr
        End If
        ' All three are compared as text with "0"; when they all hold "0", P.E. is 0, a nonzero
        ' top bar length places P.E. from half the door width less the width deduction and the
        ' bar, halved, and otherwise P.E. is 3.
        If txtPSL.Text = "0" And txtTBL.Text = "0" And cmbHoleL.Text = "0" Then
            txtPEL.Text = 0
        ElseIf dbl(txtTBL.Text) <> 0 Then
            ' With a 48 width and an 18 bar this is RoundUp16((RoundUp16(24) - deduction - 18) /
            ' 2).
            txtPEL.Text = RoundUp16(((RoundUp16(dbl(txtDW.Text) / 2) - mGulfGlassCalc.doorWidthDeduct() - txtTBL.Text) / 2))
        Else
            txtPEL.Text = 3
        End If
        ' The right side follows the same three cases using the R fields.
        If txtPSR.Text = "0" And txtTBR.Text = "0" And cmbHoleR.Text = "0" Then
            txtPER.Text = 0
        ElseIf dbl(txtTBR.Text) <> 0 Then
            txtPER.Text = RoundUp16(((RoundUp16(dbl(txtDW.Text) / 2) - mGulfGlassCalc.doorWidthDeduct() - txtTBR.Text) / 2))
        Else
            txtPER.Text = 3
        End If
    End Sub
    Private Sub cmbBarL_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBarL.SelectedIndexChanged
        '-----Enable/Disable Controls-----
        txtPSL.Enabled = False : txtTBL.Enabled = False : txtPSL.Enabled = False : cmbHoleL.Enabled = False
        ' Every selection starts from disabled inputs and a 7/16 hole, and cases then enable only
        ' what that bar allows.
        cmbHoleL.Text = "7/16"
        '-----Set Bar Values-----
        Select Case cmbBarL.SelectedIndex
            Case 0
                txtPSL.Text = 0
                txtTBL.Text = 18
            Case 1
                txtPSL.Text = 0
                txtTBL.Text = 24
            Case 2
                txtPSL.Text = 0
                txtTBL.Text = 18
            Case 3
                txtPSL.Text = 0
                txtTBL.Text = 24
            Case 4
                txtPSL.Text = 0
                txtTBL.Text = 0
            Case 5
                txtPSL.Text = 0
                txtTBL.Text = 0
            Case 6
                txtPSL.Text = 0
                txtTBL.Text = 18
                txtTBL.Enabled = True
                cmbHoleL.Enabled = True
            Case 7
                txtPSL.Text = 0
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 8
                txtPSL.Text = 8
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
                txtPSL.Enabled = True
            Case 9
                txtPSL.Text = 0
                txtTBL.Text = 0
                cmbHoleL.Text = "1 7/8"
            Case 10
                txtPSL.Text = 8
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 15
                txtPSL.Text = 8
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 11
                txtPSL.Text = 8
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 13
                txtPSL.Text = 8
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 14
                txtPSL.Text = 8
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 12
                txtPSL.Text = 8
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 16
                txtPSL.Text = 6
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 21
                txtPSL.Text = 6
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 17
                txtPSL.Text = 6
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 19
                txtPSL.Text = 6
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 20
                txtPSL.Text = 6
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 18
                txtPSL.Text = 6
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 22
                txtPSL.Text = 0
                txtTBL.Text = 0
                ' With PS, TB and hole all "0", centerHandle then sets P.E. to 0.
                cmbHoleL.Text = 0
        End Select
        ' P.E. depends on TBL and the hole, so it is recomputed before redrawing.
        centerHandle()
        Display()
    End Sub
    Private Sub cmbBarR_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBarR.SelectedIndexChanged
        ' Mirrors cmbBarL_SelectedIndexChanged with the same index table for the right-side
        ' fields.
        txtPSR.Enabled = False : txtTBR.Enabled = False : txtPSR.Enabled = False : cmbHoleR.Enabled = False
        cmbHoleR.Text = "7/16"
        Select Case cmbBarR.SelectedIndex
            Case 0
                txtPSR.Text = 0
                txtTBR.Text = 18
            Case 1
                txtPSR.Text = 0
                txtTBR.Text = 24
            Case 2
                txtPSR.Text = 0
                txtTBR.Text = 18
            Case 3
                txtPSR.Text = 0
                txtTBR.Text = 24
            Case 4
                txtPSR.Text = 0
                txtTBR.Text = 0
            Case 5
                txtPSR.Text = 0
                txtTBR.Text = 0
            Case 6
                txtPSR.Text = 0
                txtTBR.Text = 18
                txtTBR.Enabled = True
                cmbHoleR.Enabled = True
            Case 7
                txtPSR.Text = 0
                txtTBR.Text = 0
                cmbHoleR.Enabled = True
            Case 8
                txtPSR.Text = 8
                txtTBR.Text = 0
                cmbHoleR.Enabled = True
                txtPSR.Enabled = True
            Case 9
                txtPSR.Text = 0
                txtTBR.Text = 0
                cmbHoleR.Text = "1 7/8"
            Case 10
                txtPSR.Text = 8
                txtTBR.Text = 0
                cmbHoleR.Enabled = True
            Case 15
                txtPSR.Text = 8
                txtTBR.Text = 0
                cmbHoleR.Enabled = True
            Case 11
                txtPSR.Text = 8
                txtTBR.Text = 0
                cmbHoleR.Enabled = True
            Case 13
                txtPSR.Text = 8
                txtTBR.Text = 0
                cmbHoleR.Enabled = True
            Case 14
                txtPSR.Text = 8
                txtTBR.Text = 0
                cmbHoleR.Enabled = True
            Case 12
                txtPSR.Text = 8
                txtTBR.Text = 0
                cmbHoleR.Enabled = True
            Case 16
                txtPSR.Text = 6
                txtTBR.Text = 0
                cmbHoleR.Enabled = True
            Case 21
                txtPSR.Text = 6
                txtTBR.Text = 0
                cmbHoleR.Enabled = True
            Case 17
                txtPSR.Text = 6
                txtTBR.Text = 0
                cmbHoleR.Enabled = True
            Case 19
                txtPSR.Text = 6
                txtTBR.Text = 0
                cmbHoleR.Enabled = True
            Case 20
                txtPSR.Text = 6
                txtTBR.Text = 0
                cmbHoleR.Enabled = True
            Case 18
                txtPSR.Text = 6
                txtTBR.Text = 0
                cmbHoleR.Enabled = True
            Case 22
                txtPSR.Text = 0
                txtTBR.Text = 0
                cmbHoleR.Text = 0
        End Select
        centerHandle()
        Display()
    End Sub

    Private Sub txtTotal_DoubleClick(sender As Object, e As EventArgs) Handles txtTotal.DoubleClick
        ' Double-clicking replaces the total with LevelOpening of the current door width.
        txtTotal.Text = LevelOpening(txtDW.Text)
        Display()
    End Sub

    '-----Adjust Panel Height for Custom Height-----
    Private Sub AdjustPanelHeights(ByVal htDif As Single)
        ' A zero difference skips the loop, but oldHeight is still refreshed below.
        If htDif <> 0 Then
            For i = 0 To UBound(LeftPanel)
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
        ' Later differences are measured from this height, so a change from 76 to 80 followed by
        ' one to 78 applies +4 and then -2.
        oldHeight = txtDH.Text
    End Sub
    '-----Add Panel to Left-----
    Private Sub btnAddLeftPanel_Click(sender As Object, e As EventArgs) Handles btnAddLeftPanel.Click
        ' Fills the first empty slot through the add-panel dialog; when the last slot is already
        ' filled and no earlier slot is empty, the limit message shows instead, and my3d and
        ' Display run afterwards either way.
        For i = 0 To UBound(LeftPanel)
            If i = UBound(LeftPanel) And LeftPanel(i) IsNot Nothing Then
                MsgBox(LeftPanel.Length & " panels to one side of the door allowed", vbCritical, "Max Panels") : Exit For
            ElseIf LeftPanel(i) Is Nothing Then
                ' Passes the current total, door size, unit height (the door height), level text
                ' and glass to the dialog before it is shown modally.
                frmGulfAddPanel.thisIndex = i : frmGulfAddPanel.thisLocation = iLoc.iLeft : frmGulfAddPanel.thisTotal = txtTotal.Text : frmGulfAddPanel.thisDoorW = txtDW.Text
                frmGulfAddPanel.thisDoorH = txtDH.Text : frmGulfAddPanel.thisUnitH = txtDH.Text : frmGulfAddPanel.thisLevB = lblLev.Text
                frmGulfAddPanel.thisGlass = cmbGlass.SelectedItem : frmGulfAddPanel.ShowDialog()
                LeftPanel(i) = frmGulfAddPanel.thisPanel
                ' The dialog is disposed after its panel has been read.
                frmGulfAddPanel.Dispose() : Exit For
            End If
        Next : my3d() : Display()
    End Sub
End Class
