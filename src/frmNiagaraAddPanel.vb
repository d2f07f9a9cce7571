''' <summary>
''' A dialog that gathers the sizes of one level end-cap panel on the left or right side and, when
''' saved, writes them into the public thisPanel. The caller sets thisLocation, thisIndex, the unit
''' and door heights, thisLevB and editMode before showing it. Picking the panel in the combo shows
''' its picture and fields, fills in defaults, and derives the second height from the first height
''' and two level labels. Key presses, outage picks and center double-clicks rerun liveFeedback, and
''' any ERROR text it leaves in txtHelp blocks btnSave. The caller reads saved and thisPanel to get
''' the result.
''' </summary>
Public Class frmNiagaraAddPanel
    Public thisPanel As New PanelDims
    Public thisLocation As iLoc
    Public thisIndex As Integer
    Public thisThick As Single
    Public thisUnitH As String
    Public thisGlass As String
    Public thisDoorW As String
    Public thisDoorH As String
    Public thisLevB As String
    Public editMode As Boolean
    Public saved As Boolean

    ''' <summary>
    ''' Captured from the panel being edited in Load, before the fields are refilled.
    ''' </summary>
    Private oldPH2 As Single
    Private oldAng As Integer
    ''' <summary>
    ''' Both fonts are built once and shared by lblLev and lblLevT for their hover underline.
    ''' </summary>
    Private ReadOnly hoverFont As New Font("Microsoft Sans Serif", 8, FontStyle.Bold Or FontStyle.Underline)
    Private ReadOnly plainFont As New Font("Microsoft Sans Serif", 8, FontStyle.Regular)


    ' Keyboard navigation
    Private Sub frmaAdPanel_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' KeyUp also refreshes feedback below, so feedback refreshes twice per key. Enter moves to
        ' the next control and is suppressed so it is not typed into the box.
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            liveFeedback()
            e.SuppressKeyPress = True
        Else
            liveFeedback()
        End If
    End Sub

    Private Sub frmaAdPanel_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        liveFeedback()
    End Sub

    Private Sub frmAddPanel_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text += IIf(thisLocation = iLoc.iLeft, " (Left)", " (Right)")
        ' Outage_Click forwards _Left(Me.Tag, 1) to frmOutage as LR, so this appended L or R
        ' reaches that form only if Tag starts empty.
        Me.Tag += IIf(thisLocation = iLoc.iLeft, "L", "R")

        fillPanelCombo()

        If editMode Then
            ' Setting SelectedItem fires SelectedIndexChanged at once, which fills in defaults;
            ' the stored values are copied in after it so they replace those defaults.
            cmbPanels.SelectedItem = thisPanel.pName
            cmbPanels.Enabled = False
            txtPW.Text = thisPanel.pWidth
            lblLev.Text = thisPanel.levelL1
            txtCenter.Text = thisPanel.tCenter
            txtPH.Text = thisPanel.pHeight
            txtPH2.Text = thisPanel.pHeight2
            lblLevT.Text = thisPanel.levelS1


            oldPH2 = thisPanel.pHeight2
            oldAng = thisPanel.pAngle
        End If
    End Sub

    Private Sub frmNiagaraAddPanel_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If editMode Then btnSave.Focus()
        liveFeedback()
    End Sub

    Private Sub fillPanelCombo()
        Dim safeCombo = cmbPanels.Items
        safeCombo.Clear()

        ' Only position 0 gets an entry. At any other index the combo stays empty, so
        ' SelectedIndex is -1 and Save sets thisPanel to Nothing.
        If thisIndex = 0 Then
            safeCombo.Add("Full End-Cap Panel")
        End If
    End Sub

    Private Sub cmbPanels_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPanels.SelectedIndexChanged
        setPicture()
        ShowDefault()
        liveFeedback()
    End Sub

    Sub setPicture()
        ' The order matters: HideTextBoxes sets the width to "0", ShowLevelTextBoxes then sets it
        ' to "A", and ShowDefault later replaces that with 6.
        HideTextBoxes()
        Image1.Image = My.Resources.LevelPanel
        ShowLevelTextBoxes()
        lblPH.Visible = True
        txtPH.Visible = True
        lblPH2.Visible = True
        txtPH2.Visible = True
    End Sub

    Private Sub HideTextBoxes()
        lblPW.Visible = False
        txtPW.Visible = False

        txtPW.Text = "0"
        txtPW.Enabled = True

        lblLev.Visible = False
    End Sub

    Private Sub ShowLevelTextBoxes()
        lblPW.Visible = True
        txtPW.Visible = True

        txtPW.Text = "A"

        lblLev.Visible = True
        lblLevT.Visible = True

        lblCenter.Visible = True
        lblCenter2.Visible = True
        txtCenter.Visible = True

    End Sub

    Private Function pLeft() As Boolean
        Return (thisLocation = iLoc.iLeft)
    End Function

    Private Function pI() As Integer
        Return thisIndex - 1
    End Function

    Private Function prevPH2() As Single
        ' pI() is -1 at the first position, so no panel is looked up in mPacific.
        If pI() = -1 Then Return 0

        If pLeft() Then
            Return mPacific.LeftPanel(pI()).pHeight2

        Else
            Return mPacific.RightPanel(pI()).pHeight2
        End If
    End Function

    Private Function prevPType() As panelTypes
        If pI() = -1 Then Return panelTypes.Door

        If pLeft() Then
            Return mPacific.LeftPanel(pI()).pType

        Else
            Return mPacific.RightPanel(pI()).pType
        End If
    End Function

    Private Sub ShowDefault()
        Dim locCorrect As Single

        ' Only the right side adds an offset from levVal(thisLevB); on the left, locCorrect stays
        ' 0.
        If thisLocation = iLoc.iRight Then
            locCorrect = m3dPanel.levVal(thisLevB)
        End If


        ' The panel height starts at the door height when it equals the unit height, and at the
        ' unit height otherwise. For example, with a unit of 84 on the right side and a levVal of
        ' 0.5, it becomes 84.5.
        If dbl(thisDoorH) = dbl(thisUnitH) Then

            txtPH.Text = dbl(thisDoorH) + locCorrect
        Else
            txtPH.Text = dbl(thisUnitH) + locCorrect
        End If

        ' The center of 3 is the midpoint of the width of 6, which passes both center checks in
        ' liveFeedback (at least 2.25 and at most 5.75).
        txtPW.Text = 6
        txtCenter.Text = 3
        lblOutage.Visible = True

        adjustPanelHeight2()
    End Sub

    Private Sub txtCenter_DoubleClick(sender As Object, e As EventArgs) Handles lblCenter.DoubleClick, lblCenter2.DoubleClick, txtCenter.DoubleClick
        ' Double-clicking centers the position, so a width of 7 gives 3.5.
        txtCenter.Text = dbl(txtPW.Text) / 2
        liveFeedback()
    End Sub

    Private Sub adjustPanelHeight2()
        ' For example, a first height of 84 with a bottom level of 0.5 and a top level of 0.25
        ' gives 84.25. The outage picker calls this again after a label changes.
        txtPH2.Text = dbl(txtPH.Text) + m3dPanel.levVal(lblLev.Text) - m3dPanel.levVal(lblLevT.Text)
    End Sub

    Private Function dblLevel(value As String) As Single
        Dim newVal As Single = 0

        ' The exact text "Level" counts as 0. Any other text is read from its first five
        ' characters and turned negative when it ends in "rise".
        If value <> "Level" Then
            newVal = Decm(_Left(value, 5))
        Else
            newVal = 0
        End If

        If _Right(value, 4) = "rise" Then newVal *= -1
        Return newVal
    End Function

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        saved = False
        thisPanel = Nothing
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' liveFeedback writes "ERRORS" into txtHelp, so this check stops a save while any rule
        ' fails.
        If InStr(txtHelp.Text, "ERROR") > 0 Then
            MsgBox("Please review the help feedback panel for issues needing attention.", vbExclamation, "Correct Errors")
        Else
            If cmbPanels.SelectedIndex = -1 Then
                thisPanel = Nothing
            Else
                ' Common properties
                thisPanel.pLocation = thisLocation
                thisPanel.pType = panelTypes.LevelPanel
                ' The text values go into the numeric properties by implicit conversion.
                thisPanel.pWidth = txtPW.Text
                thisPanel.levelL1 = lblLev.Text
                thisPanel.tCenter = txtCenter.Text

                thisPanel.pHeight = txtPH.Text
                thisPanel.pHeight2 = txtPH2.Text
                thisPanel.uHeight = dbl(thisUnitH)
                thisPanel.pName = cmbPanels.SelectedItem

                thisPanel.pGlColor = mPacific.optGLColor

                thisPanel.levelS1 = lblLevT.Text
                ' Both angles are fixed at 90 for this panel type.
                thisPanel.tAngle = 90

                thisPanel.pAngle = 90

                thisPanel.pADJ = False
                saved = True
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Outage_Click(sender As Object, e As EventArgs) Handles lblLev.Click, lblLevT.Click
        Dim LR As String = _Left(Me.Tag, 1)
        ' The label's own Tag supplies HV, and its text goes to frmOutage and comes back as the
        ' new value.
        Dim HV As String = _Left(sender.Tag, 1)

        frmOutage.HV = HV
        frmOutage.LR = LR
        frmOutage.val = sender.text

        frmOutage.ShowDialog()
        sender.text = frmOutage.val

        ' frmOutage is the default instance, so disposing it here means the next click opens a new
        ' one.
        frmOutage.Dispose()

        ' The second height depends on both level labels, so it is recomputed before the checks
        ' run.
        adjustPanelHeight2()
        liveFeedback()
    End Sub

    Private Sub lblSplit_MouseHover(sender As Object, e As EventArgs) Handles lblLev.MouseEnter, lblLevT.MouseEnter
        sender.Font = hoverFont
    End Sub

    Private Sub lblSplit_MouseLeave(sender As Object, e As EventArgs) Handles lblLev.MouseLeave, lblLevT.MouseLeave
        sender.Font = plainFont
    End Sub


    Private Sub liveFeedback()
        Dim alert As String = ""
        Dim err As String = ""

        ' Check for errors
        If Not IsNumeric(txtPW.Text) Then
            err &= "! Enter Panel Width." & vbCrLf

        Else
            ' Correct panel width if below minimum
            If txtPW.Visible And dbl(txtPW.Text) < 2.5 Then err &= "! Enter Panel Width greater than 2 1/2." & vbCrLf

            ' Correct center if less than minimum
            If txtCenter.Visible And dbl(txtCenter.Text) < 2.25 Then err &= "! Enter Centered position greater 2 1/4." & vbCrLf

            ' Correct center if greater than max
            If txtCenter.Visible And dbl(txtCenter.Text) > dbl(txtPW.Text) - 0.25 Then err &= $"! Enter Centered position less than {dbl(txtPW.Text) - 0.25}" & vbCrLf

        End If


        ' Display errors
        If Len(err) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERRORS : " & vbCrLf & err

        ElseIf Len(alert) > 0 Then
            txtHelp.ForeColor = Color.Orange
            txtHelp.Text = "ATTENTION : " & vbCrLf & alert
        Else
            txtHelp.Text = ""
        End If


    End Sub

    Private Sub txtHelp_GotFocus(sender As Object, e As EventArgs) Handles txtHelp.GotFocus
        ' Focus passes straight on, so the help box can be read but not typed into.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, False)

    End Sub


End Class
