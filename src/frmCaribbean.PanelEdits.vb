' Edits panels and door-side measurements from this form's context menu and labels. Panels are
' held in the LeftPanel and RightPanel arrays. A clicked label's Tag gives the side letter and the
' panel number. Each edit feeds values to a dialog through its fields, shows it modally, reads the
' results back and disposes it. Display then redraws.
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Public Class frmCaribbean
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Label the panel context menu acts on; its Tag's first character is the side (L or R) and its
    ''' last character is the 1-based panel number.
    ''' </summary>
    Private PanelDelete As Label
    Friend WithEvents ckHandleLeft As System.Windows.Forms.CheckBox
    Friend WithEvents txtDH As DimensionBox
    Friend WithEvents lblPlumbDistL As System.Windows.Forms.Label
    Friend WithEvents lblPlumbDistR As System.Windows.Forms.Label

    Private Sub mnuDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click
        'Selects “Delete Panel” from the panel’s context menu
        If MsgBox("Are you sure you want to delete " & PanelDelete.Text & "?" & vbCrLf & "This will delete this and any panels after this one!", MsgBoxStyle.YesNo) = vbYes Then
            ' Example: Tag "R3" gives side R and array index 2.
            Dim strSide As String = _Left(PanelDelete.Tag, 1)
            Dim lngPanelID As Integer = dbl(_Right(PanelDelete.Tag, 1)) - 1
            ' Clears the chosen panel and every later slot, so no panel is left after a gap.
            For i As Integer = lngPanelID To UBound(LeftPanel)
                If strSide = "L" Then LeftPanel(i) = Nothing
                If strSide = "R" Then RightPanel(i) = Nothing
            Next
        End If
        ' Redraws whether or not the deletion was confirmed.
        Display()
    End Sub

    Private Sub mnuAddHardware_Click(sender As Object, e As EventArgs) Handles mnuAddHardware.Click
        'Selects “Add Hardware” from the panel’s context menu
        Dim strSide As String = _Left(PanelDelete.Tag, 1)
        Dim lngPanelID As Integer = dbl(_Right(PanelDelete.Tag, 1)) - 1
        If strSide = "L" Then
            frmHardware.thisPanel = LeftPanel(lngPanelID)
            frmHardware.thisLocation = iLoc.iLeft
            ' The first panel has no predecessor, so prevPanel is only set from index 1 upward;
            ' the dialog may change both panels.
            If lngPanelID > 0 Then
                frmHardware.prevPanel = LeftPanel(lngPanelID - 1)
            End If
        End If
        If strSide = "R" Then
            frmHardware.thisPanel = RightPanel(lngPanelID)
            frmHardware.thisLocation = iLoc.iRight
            If lngPanelID > 0 Then
                frmHardware.prevPanel = RightPanel(lngPanelID - 1)
            End If
        End If
        frmHardware.thisIndex = lngPanelID
        frmHardware.ShowDialog()
        ' Both edited panels are copied back only when the dialog reports a save; otherwise the
        ' arrays keep their old objects.
        If frmHardware.saved = True Then
            If strSide = "L" Then
                LeftPanel(lngPanelID) = frmHardware.thisPanel
                If lngPanelID > 0 Then
                    LeftPanel(lngPanelID - 1) = frmHardware.prevPanel
                End If
            End If
            If strSide = "R" Then
                RightPanel(lngPanelID) = frmHardware.thisPanel
                If lngPanelID > 0 Then
                    RightPanel(lngPanelID - 1) = frmHardware.prevPanel
                End If
            End If
        End If
        frmHardware.Dispose()
        Display()
        liveFeedback()
    End Sub

    Private Sub Plumb_MouseDown(sender As Object, e As MouseEventArgs) Handles lblLW.MouseDown, lblRW.MouseDown
        Dim side As String = _Left(sender.Tag, 1)
        ' A right-click on text starting "P", or any click on text starting "L", "K" or "U", opens
        ' the distance dialog.
        If (e.Button = MouseButtons.Right And _Left(sender.text, 1) = "P") Or _Left(sender.text, 1) = "L" Or _Left(sender.text, 1) = "K" Or _Left(sender.text, 1) = "U" Then
            If side = "L" Then
                ' i runs from -UBound up to 0, so -i walks the panels from last to first.
                For i = -UBound(LeftPanel) To 0
                    If LeftPanel(-i) IsNot Nothing Then
                        If isButtressPanel(LeftPanel(-i).pType) OrElse isNotchPanel(LeftPanel(-i).pType) Then
                            ' Any buttress or notch panel on this side cancels the edit, and
                            ' Display is skipped.
                            Exit Sub
                        End If
                    End If
                Next
            ElseIf side = "R" Then
                For i = -UBound(RightPanel) To 0
                    If RightPanel(-i) IsNot Nothing Then
                        If isButtressPanel(RightPanel(-i).pType) OrElse isNotchPanel(RightPanel(-i).pType) Then
                            Exit Sub
                        End If
                    End If
                Next
            End If
            ' The distance label for the clicked side is passed in and replaced by the dialog's
            ' result below.
            Dim Dist As String = IIf(side = "L", lblPlumbDistL.Text, lblPlumbDistR.Text)
            frmOutage2.Dist = Dist
            frmOutage2.LR = side
            frmOutage2.val = sender.text
            frmOutage2.ShowDialog()
            If side = "L" Then
                lblPlumbDistL.Text = frmOutage2.Dist
            Else
                lblPlumbDistR.Text = frmOutage2.Dist
            End If
            sender.text = frmOutage2.val
            frmOutage2.Dispose()
        ElseIf (e.Button = MouseButtons.Left And _Left(sender.text, 1) = "P") Or _Left(sender.text, 1) = "I" Or _Left(sender.text, 1) = "O" Then
            Dim HV As String = _Right(sender.Tag, 1)
            frmOutage.HV = HV
            frmOutage.LR = side
            frmOutage.val = sender.text
            frmOutage.ShowDialog()
            sender.text = frmOutage.val
            frmOutage.Dispose()
        End If
        Display()
    End Sub

    Private Sub Level_Change(sender As Object, e As EventArgs) Handles lblLev.Click
        Dim lev1 As Single
        ' The level is read before and after the dialog only for lblLev; for any other sender both
        ' stay 0 and no heights change.
        If sender.name = "lblLev" Then lev1 = levVal(lblLev.Text)
        Dim side As String = _Left(sender.Tag, 1)
        Dim HV As String = _Right(sender.Tag, 1)
        frmOutage.HV = HV
        frmOutage.LR = side
        frmOutage.val = sender.text
        frmOutage.ShowDialog()
        sender.text = frmOutage.val
        frmOutage.Dispose()
        Dim lev2 As Single
        If sender.name = "lblLev" Then lev2 = levVal(lblLev.Text)
        ' Example: level 2 before and 5 after gives a difference of 3. With handle left, 3 is
        ' subtracted on the left side; otherwise 3 is added to each right panel.
        If Not lev1 = lev2 Then
            If ckHandleLeft.Checked Then
                fixPanelHeight_LeftOfDoor(lev2 - lev1)
            Else
                fixPanelHeight_RightOfDoor(lev2 - lev1)
            End If
        End If
        Display()
    End Sub

    Private Sub fixPanelHeight_RightOfDoor(htDif As Single)
        If htDif <> 0 Then
            ' pHeight, pHeight2 and uHeight all move together, and empty slots are skipped.
            For i = 0 To UBound(RightPanel)
                If RightPanel(i) IsNot Nothing Then
                    RightPanel(i).pHeight += htDif
                    RightPanel(i).pHeight2 += htDif
                    RightPanel(i).uHeight += htDif
                End If
            Next
        End If
    End Sub
    Private Sub fixPanelHeight_LeftOfDoor(htDif As Single)
        ' txtDH is lowered by the same difference as the left panels, before the zero check.
        txtDH.Text -= htDif
        If htDif <> 0 Then
            For i = 0 To UBound(LeftPanel)
                If LeftPanel(i) IsNot Nothing Then
                    LeftPanel(i).pHeight -= htDif
                    LeftPanel(i).pHeight2 -= htDif
                    LeftPanel(i).uHeight -= htDif
                End If
            Next
        End If
    End Sub

End Class
