''' <summary>
''' Dialog for entering the hole positions of a EuroParam item on a glass panel. The caller sets
''' thisType, thisItem and thispanel before the form is loaded. Load shows the input panel for the
''' chosen type, and Shown copies the item's values into the text boxes. Tooltips are rebuilt after
''' each edit, and double-clicking a distance box fills it from the opposite box. Save runs
''' validateMe and writes the text back to thisItem only when it returns True.
''' </summary>
Public Class frmDirectEuroHoles
    Public Enum myType
        na
        FourHole
        TwoHole
        OneHole
    End Enum

    Public thisType As myType

    Public thisItem As MShowerUnit.EuroParam
    Public thispanel As MShowerUnit.glsLite

    ''' <summary>
    ''' Pressing Enter moves focus to the next control the way Tab does, and the keypress is
    ''' suppressed so the focused control does not act on it.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmDirectEuroHoles_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' OneHole shows the same panel as TwoHole, and na shows neither panel.
        If thisType = myType.FourHole Then
            Me.pnl4Hole.Visible = True

        End If
        If thisType = myType.TwoHole Then
            Me.pnl2Hole.Visible = True
        End If
        If thisType = myType.OneHole Then
            Me.pnl2Hole.Visible = True
        End If
    End Sub

    Private Sub frmDirectEuroHoles_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' This runs in Shown rather than Load, so thisItem must be assigned before the form is
        ' displayed.
        txtTopD.Text = thisItem.mTopDist
        txtTopH.Text = thisItem.mTopHole
        txtLtD.Text = thisItem.mLeftEdge
        txtRtD.Text = thisItem.mRightEdge
        txtBtmD.Text = thisItem.mBtmDist
        txtBtmH.Text = thisItem.mBtmHole

        displayHelp()
    End Sub

    Private Sub txtTopD_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtTopD.Validated, txtBtmD.Validated, txtBtmH.Validated, txtLtD.Validated, txtRtD.Validated, _
          txtTopH.Validated, txtSpan.Validated
        displayHelp()
    End Sub

    Private Function span() As String
        Return dbl(txtSpan.Text)
    End Function


    Private Sub displayHelp()
        ' Every tooltip is cleared first so a hint disappears when its source box goes back to
        ' "0". The test is a text match, so an empty box or "0.0" still counts as non-zero.
        If thisType = myType.FourHole Then
            Me.tip.SetToolTip(txtLtD, "")
            Me.tip.SetToolTip(txtRtD, "")
            Me.tip.SetToolTip(txtBtmH, "")
            Me.tip.SetToolTip(txtTopH, "")

            If txtLtD.Text <> "0" Then Me.tip.SetToolTip(txtRtD, "Double Click to make same as Left")
            If txtRtD.Text <> "0" Then Me.tip.SetToolTip(txtLtD, "Double Click to make same as Right")

            If txtTopH.Text <> "0" Then Me.tip.SetToolTip(txtBtmH, "Double Click to make same as Top Hole")
            If txtBtmH.Text <> "0" Then Me.tip.SetToolTip(txtTopH, "Double Click to make same as Btm Hole")
        Else
            Me.tip.SetToolTip(txtLtD, "")
            Me.tip.SetToolTip(txtRtD, "")

            If txtRtD.Text <> "0" Then Me.tip.SetToolTip(txtLtD, "Double Click to calculate left distance " & span() & " from right hole")
            If txtLtD.Text <> "0" Then Me.tip.SetToolTip(txtRtD, "Double Click to calculate right distance " & span() & " from left hole")
        End If
    End Sub
    ''' <summary>
    ''' In four-hole mode, double-clicking a box copies the value from its pair.
    ''' </summary>
    Private Sub txtTopD_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txtLtD.DoubleClick, _
   txtRtD.DoubleClick, txtBtmH.DoubleClick, txtTopH.DoubleClick
        If thisType = myType.FourHole Then
            If sender.Name = "txtLtD" Then txtLtD.Text = txtRtD.Text
            If sender.Name = "txtRtD" Then txtRtD.Text = txtLtD.Text
            If sender.Name = "txtBtmH" Then txtBtmH.Text = txtTopH.Text
            If sender.Name = "txtTopH" Then txtTopH.Text = txtBtmH.Text
            Exit Sub
        Else
            ' The other modes derive the clicked edge distance from the panel width, the opposite
            ' edge and the span. For example, a topwidth of 600, a right distance of 100 and a
            ' span of 35 give a left distance of 465.
            If txtRtD.Text <> "0" Then If sender.Name = "txtLtD" Then txtLtD.Text = thispanel.panel.topwidth - dbl(txtRtD.Text) - span()
            If txtLtD.Text <> "0" Then If sender.Name = "txtRtD" Then txtRtD.Text = thispanel.panel.topwidth - dbl(txtLtD.Text) - span()
        End If

    End Sub


    ''validate checks to make sure the data in this form is what is required.
    Public Function validateMe() As Boolean
        ' Each early Exit Function leaves the default result, False, and shows no message.
        If dbl(txtTopD.Text) <= 0 Then Exit Function
        If dbl(txtTopH.Text) <= 0 Then Exit Function
        ' Two-hole items need at least one positive edge distance, while four-hole items need
        ' both.
        If thisType = myType.TwoHole And dbl(txtLtD.Text) <= 0 And dbl(txtRtD.Text) <= 0 Then Exit Function
        If thisType = myType.FourHole And (dbl(txtLtD.Text) <= 0 Or dbl(txtRtD.Text) <= 0) Then Exit Function
        If txtBtmD.Visible = True And dbl(txtBtmD.Text) <= 0 Then Exit Function
        If txtBtmH.Visible = True And dbl(txtBtmH.Text) <= 0 Then Exit Function
        Dim s As String
        s = ""
        ' Edge distances are compared with half of the top-hole value. For example, a hole of 10
        ' needs a distance of at least 5.
        If dbl(txtTopD.Text) < dbl(txtTopH.Text) / 2 Then _
            s &= "! Distance from top edge should be greater than the hole diameter" & vbCrLf
        If dbl(txtLtD.Text) < dbl(txtTopH.Text) / 2 And dbl(txtLtD.Text) > 0 Then _
            s &= "! Distances from left edge should be greater than the hole diameter" & vbCrLf
        If dbl(txtRtD.Text) < dbl(txtTopH.Text) / 2 And dbl(txtRtD.Text) > 0 Then _
            s &= "! Distances from right edge should be greater than the hole diameter" & vbCrLf
        If dbl(txtTopD.Text) + dbl(txtBtmD.Text) > thispanel.panel.panelheight - 1 Then _
            s &= "! Top Dowm distances are greater than panel height" & vbCrLf
        ' For example, with a width of 500 and a hole of 10, a left distance of 250 plus a right
        ' distance of 250 exceeds 480 and triggers the warning.
        If dbl(txtLtD.Text) + dbl(txtRtD.Text) > thispanel.panel.topwidth - (dbl(txtTopH.Text) * 2) Then _
            s &= "! Distances from edge are greater than panel width" & vbCrLf

        If thisType = myType.OneHole And dbl(txtLtD.Text) > 0 And dbl(txtRtD.Text) > 0 Then _
         s &= "! Enter One edge distance " & vbCrLf
        ' All failed checks are collected into one critical message box before validation fails.
        If s <> "" Then
            MsgBox(s, MsgBoxStyle.Critical)

            Exit Function
        End If
        Return True
    End Function

    Private Sub Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        ' Nothing is written to thisItem when validation fails, and the form stays open.
        If validateMe() = False Then Exit Sub
        thisItem.mTopDist = txtTopD.Text
        thisItem.mTopHole = txtTopH.Text
        thisItem.mLeftEdge = txtLtD.Text
        thisItem.mRightEdge = txtRtD.Text
        thisItem.mBtmDist = txtBtmD.Text
        thisItem.mBtmHole = txtBtmH.Text

        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel closes the form without writing anything back to thisItem.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
