' Lets the user edit the LeftPanel and RightPanel arrays by clicking labels on the hybrid form.
' Each clickable label's Tag tells the code which side it belongs to ("L" or "R") through _Left,
' and which one-based slot through _Right. A left click opens frmAddPanel for that slot. A right
' click remembers the label in PanelDelete and shows Popup, and the Delete and Add Hardware menu
' items then act on that remembered label. Plumb and level labels open outage dialogs and write
' the returned text back, and a level change shifts the stored panel heights by the difference.
' The handlers redraw through Display.
Partial Public Class frmHybrid
    Inherits System.Windows.Forms.Form

    Private PanelDelete As System.Windows.Forms.Label

    ' Right-click delete popup
    Private Sub labels_MouseDown(sender As Object, e As MouseEventArgs) Handles lblR1.MouseDown, lblL1.MouseDown, lblR2.MouseDown, lblL2.MouseDown, lblR3.MouseDown, lblL3.MouseDown
      Dim HWL As String
      Dim index As Integer
      If e.Button = MouseButtons.Right Then
        ' The Popup menu handlers read this label's Tag and Text, so it must be set here before
        ' either menu item runs.
        PanelDelete = sender
        Popup.Show(CType(sender, Control), e.Location)
      ElseIf e.Button = MouseButtons.Left Then
        HWL = _Left(sender.Tag, 1)
        ' The Tag suffix is one-based, so if _Right gives "2", dbl gives 2 and the array slot is
        ' 1.
        index = dbl(_Right(sender.Tag, 1)) - 1
        If HWL = "L" Then
          frmAddPanel.thisPanel = LeftPanel(index)
          frmAddPanel.thisLocation = m3dPanel.iLoc.iLeft
        End If
        If HWL = "R" Then
          frmAddPanel.thisPanel = RightPanel(index)
          frmAddPanel.thisLocation = m3dPanel.iLoc.iRight
        End If
        ' All dialog inputs are set before ShowDialog. The thickness is always 0.375, and the size
        ' values are passed as raw text box text.
        frmAddPanel.thisThick = 0.375
        frmAddPanel.thisIndex = index
        frmAddPanel.thisTotal = txtTotal.Text
        frmAddPanel.thisDoorW = txtDW.Text
        frmAddPanel.thisDoorH = txtDH.Text
        frmAddPanel.thisUnitH = txtUH.Text
        frmAddPanel.editMode = True : frmAddPanel.ShowDialog()
        ' The edited panel is copied back only when the dialog reports saved, so cancelling leaves
        ' the array untouched.
        If frmAddPanel.saved = True Then
          If HWL = "L" Then LeftPanel(index) = frmAddPanel.thisPanel
          If HWL = "R" Then RightPanel(index) = frmAddPanel.thisPanel
        End If
        ' All results are read before Dispose, and Display then redraws whether or not anything
        ' was saved.
        frmAddPanel.Dispose()
        Display()
      End If
    End Sub

    Private Sub mnuDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click
      Dim HWL As String
      Dim index As Integer
      Dim i As Integer
      If MsgBox("Are you sure you want to delete " & PanelDelete.Text & "?" & vbNewLine & "This will delete this and any panels after this one!", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
        HWL = _Left(PanelDelete.Tag, 1)
        index = dbl(_Right(PanelDelete.Tag, 1)) - 1
        ' This clears the chosen slot and every later slot. For example, index 1 clears slots 1
        ' through the upper bound. Display still runs if the user answers No.
        For i = index To UBound(LeftPanel)
          If HWL = "L" Then LeftPanel(i) = Nothing
          If HWL = "R" Then RightPanel(i) = Nothing
        Next
      End If
      Display()
    End Sub

    Private Sub mnuAddHardware_Click(sender As Object, e As EventArgs) Handles mnuAddHardware.Click
      Dim HWL As String
      Dim index As Integer
      HWL = _Left(PanelDelete.Tag, 1)
      index = dbl(_Right(PanelDelete.Tag, 1)) - 1
      If HWL = "L" Then
        frmHardware.thisPanel = LeftPanel(index)
        frmHardware.thisLocation = m3dPanel.iLoc.iLeft
        If index > 0 Then frmHardware.prevPanel = LeftPanel(index - 1)
      End If
      If HWL = "R" Then
        frmHardware.thisPanel = RightPanel(index)
        frmHardware.thisLocation = m3dPanel.iLoc.iRight
        If index > 0 Then frmHardware.prevPanel = RightPanel(index - 1)
      End If
      frmHardware.thisIndex = index
      frmHardware.ShowDialog()
      If frmHardware.saved = True Then
        If HWL = "L" Then
          LeftPanel(index) = frmHardware.thisPanel
          If index > 0 Then LeftPanel(index - 1) = frmHardware.prevPanel
        End If
        If HWL = "R" Then
          RightPanel(index) = frmHardware.thisPanel
          If index > 0 Then RightPanel(index - 1) = frmHardware.prevPanel
        End If
      End If
      frmHardware.Dispose()
      Display()
      liveFeedback()
    End Sub

    'Edit Height of the plumb line
    Private Sub Plumb_MouseDown(sender As Object, e As MouseEventArgs) Handles lblLW.MouseDown, lblRW.MouseDown
      Dim prevPanel As m3dPanel.PanelDims
      Dim HWL As String
      HWL = _Left(sender.Tag, 1)
      ' This picks the side's current plumb distance text to seed frmOutage2.
      Dim LeftOrRight As String = IIf(HWL = "L", lblPlumbDistL.Text, lblPlumbDistR.Text)
      If e.Button = MouseButtons.Right And _Left(sender.text, 1) = "P" Or _Left(sender.text, 1) = "L" Or _Left(sender.text, 1) = "K" Or _Left(sender.text, 1) = "U" Then
        'Don't remove plumb line of something right above it....doesn't support that
        If HWL = "L" Then
          ' Since i runs from -UBound up to 0, -i walks the array from its last slot down to 0.
          ' Any buttress or notch panel on that side exits the sub before the dialog opens, which
          ' also skips Display.
          For i As Integer = -UBound(LeftPanel) To 0
            prevPanel = LeftPanel(-i)
            If prevPanel IsNot Nothing Then
              If (m3dPanel.isButtressPanel(prevPanel.pType) OrElse m3dPanel.isNotchPanel(prevPanel.pType)) Then
                Exit Sub
              End If
            End If
          Next
        ElseIf HWL = "R" Then
          For i As Integer = -UBound(RightPanel) To 0
            prevPanel = RightPanel(-i)
            If prevPanel IsNot Nothing Then
              If (m3dPanel.isButtressPanel(prevPanel.pType) OrElse m3dPanel.isNotchPanel(prevPanel.pType)) Then
                Exit Sub
              End If
            End If
          Next
        End If
        ' frmOutage2 returns both a new distance and new label text, and both are written back
        ' after it closes.
        frmOutage2.Dist = LeftOrRight
        frmOutage2.LR = HWL
        frmOutage2.val = sender.text
        frmOutage2.ShowDialog()
        If HWL = "L" Then
          lblPlumbDistL.Text = frmOutage2.Dist
        Else
          lblPlumbDistR.Text = frmOutage2.Dist
        End If
        sender.text = frmOutage2.val
        frmOutage2.Dispose()
      ElseIf e.Button = MouseButtons.Left And _Left(sender.text, 1) = "P" Or _Left(sender.text, 1) = "I" Or _Left(sender.text, 1) = "O" Then
        ' The Tag's right part is handed to frmOutage as HV, and the label's current text is the
        ' value being edited.
        Dim HV As String = _Right(sender.Tag, 1)
        frmOutage.HV = HV
        frmOutage.LR = HWL
        frmOutage.val = sender.text
        frmOutage.ShowDialog()
        sender.text = frmOutage.val
        frmOutage.Dispose()
      End If
      Display()
    End Sub

    Private Sub Level_Change(sender As Object, e As EventArgs) Handles lblLev.Click
      Dim HWL As String, HV As String
      Dim oldHv As Single
      If sender.name = "lblLev" Then
        ' The level is captured before the dialog opens so the height change can be measured
        ' afterwards.
        oldHv = m3dPanel.levVal(lblLev.Text)
      End If
      HWL = _Left(sender.Tag, 1)
      HV = _Right(sender.Tag, 1)
      frmOutage.HV = HV
      frmOutage.LR = HWL
      frmOutage.val = sender.text
      frmOutage.ShowDialog()
      sender.text = frmOutage.val
      frmOutage.Dispose()
      Dim thisHV As Single
      If sender.name = "lblLev" Then
        thisHV = m3dPanel.levVal(lblLev.Text)
      End If
      ' For example, if the level goes from 1.5 to 2.0, the difference is 0.5. With ckHandleLeft
      ' checked, the door and unit heights and the left panels' heights drop by 0.5; otherwise the
      ' right panels rise by 0.5.
      If Not oldHv = thisHV Then
        If ckHandleLeft.Checked = True Then
          fixPanelHeight_LeftOfDoor(thisHV - oldHv)
        Else
          fixPanelHeight_RightOfDoor(thisHV - oldHv)
        End If
      End If
      Display()
    End Sub

    Private Sub fixPanelHeight_RightOfDoor(ByVal htDif As Single)
      If Not htDif = 0 Then
        For i As Integer = 0 To UBound(RightPanel)
          If RightPanel(i) IsNot Nothing Then
            ' The three height fields move together so a panel keeps its shape, and empty slots
            ' are skipped.
            RightPanel(i).pHeight += htDif
            RightPanel(i).pHeight2 += htDif
            RightPanel(i).uHeight += htDif
          End If
        Next
      End If
    End Sub

    Private Sub fixPanelHeight_LeftOfDoor(ByVal htDif As Single)
      ' The text boxes are adjusted through implicit string-to-number conversion before the zero
      ' check, so a zero difference leaves them at the same values.
      txtDH.Text -= htDif
      txtUH.Text -= htDif

      If Not htDif = 0 Then
        For i As Integer = 0 To UBound(LeftPanel)
          If LeftPanel(i) IsNot Nothing Then
            LeftPanel(i).pHeight -= htDif
            LeftPanel(i).pHeight2 -= htDif
            LeftPanel(i).uHeight -= htDif
          End If
        Next
      End If
    End Sub

End Class
