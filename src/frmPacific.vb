Partial Public Class frmPacific
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtDH As DimensionBox
    Friend WithEvents txtUH As DimensionBox
    Friend WithEvents lblLevT As Label

    Private bi As String
    Private bj As String

#Region "Level Change"

    Private Sub Level_Change(sender As Object, e As EventArgs) Handles lblLev.Click

        ' Clicking the other label forgets the earlier side answer, so the user is asked again for
        ' that label.
        If bi <> sender.name Then
            bj = ""
            bi = sender.name
        End If

        Dim strP As String
        Dim strH As String

        Dim f As Single

        ' Read before the dialog so the shift is the new reading minus the old one, e.g. 0.75 -
        ' 0.25 = 0.5.
        If sender.name = "lblLev" Then f = levVal(lblLev.Text)
        If sender.name = "lblLevT" Then f = -levVal(lblLevT.Text)

        'get the level tags from the clicked level.tag
        strP = _Left(sender.Tag, 1)
        strH = _Right(sender.Tag, 1)

        'load the current level for the user
        'pass back user inputs
        With frmOutage
            .HV = strH
            .LR = strP
            .val = sender.text
            .ShowDialog()
            sender.text = .val
            .Dispose()
        End With


        Dim ptHt As Single

        If sender.name = "lblLev" Then ptHt = levVal(lblLev.Text)
        If sender.name = "lblLevT" Then ptHt = -levVal(lblLevT.Text)

        If ptHt <> f Then

            ' A side already chosen for this label is reused without asking again.
            If bj = "Yes" Then
                'if does level above door apply to panels above the door
                fixPanelHeight_RightOfDoor(ptHt - f)
            ElseIf bj = "No" Then
                'if does level above door apply to panels above the door
                fixPanelHeight_LeftOfDoor(ptHt - f)
            Else
                ' Yes keeps the left side as stated and raises the right panels; No lowers the
                ' door heights and left panels instead.
                If MsgBox("Does Door Height of " & txtDH.Text & " Apply to the Left edge of the door?" & vbNewLine & "YES - " & txtDH.Text & " is the Left Side" & vbNewLine & "NO - " & txtDH.Text & " is the Right Side", vbYesNo, "Out of Level Reference") = vbYes Then

                    'if does level above door apply to panels above the door
                    fixPanelHeight_RightOfDoor(ptHt - f)
                    bj = "Yes"
                Else

                    'if does level above door apply to panels above the door
                    fixPanelHeight_LeftOfDoor(ptHt - f)
                    bj = "No"
                End If
            End If

        End If

        'if the level is neutralized, erase the value previously chosen
        If sender.name = "lblLev" Then
            ' A neutral "Level" reading clears the answer, so the next change asks again.
            If lblLev.Text = "Level" Then bj = ""
        End If
        If sender.name = "lblLevT" Then
            If lblLevT.Text = "Level" Then bj = ""
        End If

        Call Display()


    End Sub
    Private Sub fixPanelHeight_RightOfDoor(ByVal htDif As Single)
        If htDif = 0 Then Exit Sub
        Dim x As Integer
        For x = 0 To UBound(RightPanel)
            ' Empty slots in the panel array are skipped.
            If RightPanel(x) Is Nothing = False Then
                RightPanel(x).pHeight += htDif
                RightPanel(x).pHeight2 += htDif
                RightPanel(x).uHeight += htDif
            End If
        Next
    End Sub
    Private Sub fixPanelHeight_LeftOfDoor(ByVal htDif As Single)
        txtDH.Text -= htDif
        txtUH.Text -= htDif

        If htDif = 0 Then Exit Sub
        Dim x As Integer
        For x = 0 To UBound(LeftPanel)
            If LeftPanel(x) Is Nothing = False Then
                LeftPanel(x).pHeight -= htDif
                LeftPanel(x).pHeight2 -= htDif
                LeftPanel(x).uHeight -= htDif
            End If
        Next
    End Sub

#End Region

End Class
