' Handles clicks on this form's plumb and level labels. Each click opens an editing dialog
' (frmOutage2 or frmOutage), writes the edited value back to the clicked label, then calls
' Display. A level change also moves the stored panel heights on one side by the difference
' between the levVal readings taken before and after the dialog. The side is chosen by a Yes/No
' prompt whose answer is remembered per sender.
Partial Public Class frmNiagara
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' lastSender and lastAnswer keep the Yes/No side choice so that the prompt is only asked once
    ''' per sender, until it is cleared.
    ''' </summary>
    Dim lastSender As String
    Dim lastAnswer As String

    Friend WithEvents txtDH As DimensionBox
    Friend WithEvents txtUH As DimensionBox
    Friend WithEvents lblPlumbDistL As Label
    Friend WithEvents lblPlumbDistR As Label

    Private Sub Plumb_MouseDown(sender As Object, e As MouseEventArgs) Handles lblRW.MouseDown, lblLW.MouseDown
        ' The first character of Tag names the side, "L" or "R".
        Dim ws As String = _Left(sender.Tag, 1), dist As String
        If ws = "L" Then
            ' i runs from -UBound up to 0, so -i walks the array downward to index 0. Any panel
            ' present on that side exits the handler, so plumb edits happen only while every slot
            ' on that side is Nothing.
            For i As Integer = -UBound(LeftPanel) To 0
                If LeftPanel(-i) IsNot Nothing Then Exit Sub
            Next
        ElseIf ws = "R" Then
            For i As Integer = -UBound(RightPanel) To 0
                If RightPanel(-i) IsNot Nothing Then Exit Sub
            Next
        End If


        ' A right-click on a "P" label, or any click on an "L", "K" or "U" label, edits the plumb
        ' distance for that side through frmOutage2.
        If ((e.Button = MouseButtons.Right) And (_Left(sender.text, 1) = "P")) Or
            ((_Left(sender.text, 1) = "L") Or (_Left(sender.text, 1) = "K") Or
             (_Left(sender.text, 1) = "U")) Then
            dist = IIf(ws = "L", lblPlumbDistL.Text, lblPlumbDistR.Text)
            frmOutage2.Dist = dist
            frmOutage2.LR = ws
            frmOutage2.val = sender.text
            frmOutage2.ShowDialog()
            If ws = "L" Then
                lblPlumbDistL.Text = frmOutage2.Dist
            Else
                lblPlumbDistR.Text = frmOutage2.Dist
            End If
            sender.text = frmOutage2.val
            frmOutage2.Dispose()
        ElseIf ((e.Button = MouseButtons.Left) And (_Left(sender.text, 1) = "P")) Or
            ((_Left(sender.text, 1) = "I") Or (_Left(sender.text, 1) = "O")) Then
            ' A left-click on a "P" label, or any click on an "I" or "O" label, goes to frmOutage,
            ' which gets the last character of Tag as HV.
            dim hv as String = _Right(sender.Tag,1)
            frmOutage.HV = hv
            frmOutage.LR = ws
            frmOutage.val = sender.text
            frmOutage.ShowDialog()
            sender.text = frmOutage.val
            frmOutage.Dispose()
        End If
        Display()
    End Sub

    Private Sub Level_Change(sender As Object, e As EventArgs) Handles lblLev.Click
        ' When a different label fires, lastAnswer is cleared so the side prompt is shown again.
        If lastSender <> sender.name Then lastAnswer = "" : lastSender = sender.name
        Dim origH As Single, newH As Single, ws as string, hv as String
        ' Only lblLev is measured. For other senders origH and newH both stay 0, so no heights
        ' shift.
        If sender.name = "lblLev" Then origH = levVal(lblLev.Text)
        ws = _Left(sender.Tag, 1)
        Hv = _Right(sender.Tag, 1)
        frmOutage.HV = hv
        frmOutage.LR = ws
        frmOutage.val = sender.text
        frmOutage.ShowDialog()
        sender.text = frmOutage.val
        frmOutage.Dispose()

        If sender.name = "lblLev" Then newH = levVal(lblLev.Text)
        ' If the reading goes from 0 to 0.25, htDif is 0.25. Yes raises each right panel by 0.25,
        ' and No lowers txtDH, txtUH and each left panel by 0.25.
        If origH <> newH Then
            If lastAnswer = "Yes" Then
                fixPanelHeight_RightOfDoor(newH - origH)
            ElseIf lastAnswer = "No" Then
                fixPanelHeight_LeftOfDoor(newH - origH)
            Else
                If MsgBox("Does Height of " & txtDH.Text & " Apply to the Left edge of the panel?" & vbCrLf &
                      "YES - " & txtDH.Text & " is the Left Side" & vbCrLf & _
                      "NO - " & txtDH.Text & " is the Right Side", MsgBoxStyle.YesNo, "Out of Level Reference") = MsgBoxResult.Yes Then
                    fixPanelHeight_RightOfDoor(newH - origH)
                    lastAnswer = "Yes"
                Else
                    fixPanelHeight_LeftOfDoor(newH - origH)
                    lastAnswer = "No"
                End If
            End If
        End If
        ' Going back to "Level" clears the remembered side, so the next change asks again.
        If sender.name = "lblLev" AndAlso lblLev.Text = "Level" Then lastAnswer = ""
        Display()
    End Sub

    Private Sub fixPanelHeight_RightOfDoor(ByVal htDif As Single)
        If htDif = 0 Then Exit Sub
        For i As Integer = 0 To UBound(RightPanel)
            If RightPanel(i) IsNot Nothing Then
                RightPanel(i).pHeight += htDif
                RightPanel(i).pHeight2 += htDif
                RightPanel(i).uHeight += htDif
            End If
        Next
    End Sub
    Private Sub fixPanelHeight_LeftOfDoor(ByVal htDif As Single)
        ' The text boxes are shifted through VB's implicit text-to-number conversion, and this
        ' happens before the zero check.
        txtDH.Text -= htDif
        txtUH.Text -= htDif
        If htDif = 0 Then Exit Sub
        For i As Integer = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then
                LeftPanel(i).pHeight -= htDif
                LeftPanel(i).pHeight2 -= htDif
                LeftPanel(i).uHeight -= htDif
            End If
        Next
    End Sub
End Class
