''' <summary>
''' Lets the user pick and position a towel bar on one panel, using thisPanel.mTbars as both source
''' and destination. On load the combo and text boxes are filled from the stored values; changing
''' the combo resets the fields to that type's preset span and hole size, and double-clicking the
''' edge or bottom box computes a centered offset from the panel's dimensions. Save copies the
''' fields back into mTbars and validates them, then sets saved and closes, so the caller should set
''' thisPanel and thisLocation before showing the form and read saved afterwards.
''' </summary>
Public Class frmAtlHardware
    Public thisPanel As New PanelDims
    Public thisLocation As iLoc
    Public thisIndex As Integer
    Public saved As Boolean
    ''' <summary>
    ''' Enter acts like Tab, and suppressing the key stops a default button or beep from also
    ''' reacting.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


        If e.KeyCode = Keys.Enter Then
            SelectNextControl(ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If

    End Sub
    Private Sub frmHardware_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load


        ' Setting index 0 first fires SelectedIndexChanged, which zeroes the fields before the
        ' stored description is selected; setThisTbar then puts back the saved numbers over the
        ' preset ones.
        cmbTbar.SelectedIndex = 0
        cmbTbar.SelectedItem = thisPanel.mTbars.mDesc

        setThisTbar()

    End Sub
    Private Sub setThisTbar()

        ' A zero span means no bar was stored, so the presets chosen by the combo stay.
        If thisPanel.mTbars.mTbarSpan = 0 Then Exit Sub

        txtTbSpan.Text = thisPanel.mTbars.mTbarSpan
        txtTbEdge.Text = thisPanel.mTbars.mFromEdge
        txtTbBtm.Text = thisPanel.mTbars.mFromBtm
        txtTbHole.Text = thisPanel.mTbars.mHoleSize

    End Sub
    Private Sub cmbTbar_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTbar.SelectedIndexChanged
        '18"  single sided =  1
        ' 24" Single =  2
        ' 24" back to back = 3
        'customer supplied = 4
        txtTbSpan.Visible = False
        ' Every selection starts from zero so values from the previous type never linger; index 0
        ' leaves everything at zero.
        txtTbSpan.Text = 0
        txtTbBtm.Text = 0
        txtTbEdge.Text = 0
        txtTbHole.Text = 0

        If cmbTbar.SelectedIndex = 1 Then
            txtTbSpan.Text = 18
            txtTbHole.Text = 0.4375
        End If
        If cmbTbar.SelectedIndex = 2 Then
            txtTbSpan.Text = 24
            txtTbHole.Text = 0.4375
        End If

        If cmbTbar.SelectedIndex = 3 Then
            txtTbSpan.Text = 24
            txtTbHole.Text = 0.4375
        End If

        If cmbTbar.SelectedIndex = 4 Then
            txtTbSpan.Text = 0
            txtTbHole.Text = 0.4375
            txtTbSpan.Visible = True
        End If
    End Sub
    Private Sub txtTbEdge_DoubleClick(sender As Object, e As System.EventArgs) Handles txtTbEdge.DoubleClick

        ' Index 0 means no bar, so there is nothing to center.
        If cmbTbar.SelectedIndex <= 0 Then Exit Sub

        Dim tbs = CSng(txtTbSpan.Text)
        Dim w As Single = thisPanel.glassLite.panel.topwidth
        Dim h = dbl(txtTbBtm.Text)
        ' The usable width depends on the height. Below pRise1 + 2 it is panelwidth (a full panel
        ' has no Seat1), below pRise1 + pRise2 + 2 it is panelwidth + Seat1, and otherwise it is
        ' topwidth.
        If h < thisPanel.pRise1 + thisPanel.pRise2 + 2 AndAlso h >= thisPanel.pRise1 + 2 Then w = thisPanel.glassLite.panel.panelwidth + thisPanel.glassLite.panel.Seat1
        If h < thisPanel.pRise1 + 2 Then w = thisPanel.glassLite.panel.panelwidth

        If w < tbs + 2 Then Exit Sub

        ' The edge offset centers the bar, e.g. width 30 and span 18 give (30 - 18) / 2 = 6,
        ' rounded by Round16.
        txtTbEdge.Text = Round16(((w - tbs) / 2))

    End Sub
    Private Sub txtTbBtm_DoubleClick(sender As Object, e As System.EventArgs) Handles txtTbBtm.DoubleClick
        If cmbTbar.SelectedIndex <= 0 Then Exit Sub
        txtTbBtm.Text = centerHandle()
    End Sub
    Function centerHandle() As Double
        Dim w As Single = thisPanel.glassLite.panel.panelheight
        Dim h As Double

        ' Panels taller than 79.5625 get the fixed height 39.78125, which is half of that limit;
        ' shorter ones use half their height, e.g. 60 gives 30, and heights of 2 or less give 0.
        If w > 79.5625 Then
            h = Round16(39.78125)
        ElseIf w > 2 Then
            Dim a = w / 2
            h = Round16(a)
        End If

        centerHandle = h


    End Function
    Private Function ValidTbar() As Boolean
        thisPanel.mTbars.mTbarSpan = CSng(txtTbSpan.Text)
        thisPanel.mTbars.mTbarLocation = thisLocation
        thisPanel.mTbars.mFromEdge = CSng(txtTbEdge.Text)
        thisPanel.mTbars.mFromBtm = CSng(txtTbBtm.Text)
        thisPanel.mTbars.mHoleSize = CSng(txtTbHole.Text)
        ' Only index 3 marks the bar as back to back.
        thisPanel.mTbars.mBTB = cmbTbar.SelectedIndex = 3
        thisPanel.mTbars.mDesc = cmbTbar.Text
        Dim s = TowelBarValidation(thisPanel)
        ' A custom bar with no width replaces any other validation message.
        If cmbTbar.SelectedIndex = 4 And CDbl(txtTbSpan.Text) = 0 Then s = "Enter Towel Bar Width"
        ' On failure the numeric fields and description are cleared, while the location and
        ' back-to-back flag keep their new values, and the form stays open.
        If s.Length > 0 Then
            MsgBox(s, MsgBoxStyle.Critical, "Error")
            thisPanel.mTbars.mTbarSpan = 0
            thisPanel.mTbars.mFromEdge = 0
            thisPanel.mTbars.mFromBtm = 0
            thisPanel.mTbars.mHoleSize = 0
            thisPanel.mTbars.mDesc = ""
            Return False
        End If

        Return True
    End Function
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Not ValidTbar() Then Exit Sub
        saved = True
        Me.Close()
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
