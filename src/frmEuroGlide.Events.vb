Imports QE_Creator.m3dPanel
Imports QE_Creator.mShowerUnit

Partial Public Class frmEuroGlide
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' When True, a close with no validation errors saves the configuration first, and every close
    ''' that goes ahead marks SerialNum inactive; when False both steps are skipped.
    ''' </summary>
    Dim logoutOnClose As Boolean = True

    ''' <summary>
    ''' Point where the last mouse button went down on PB1. PB1_MouseMove measures each drag from
    ''' this point, not from the previous move, so the camera angle or pan is set outright from the
    ''' distance dragged.
    ''' </summary>
    Private mouseD As Point
    ''' <summary>
    ''' Running total of wheel deltas that PB1_MouseMove turns into the camera's Z distance; Set_3D
    ''' and Set_3D_View reset it to 0 whenever they reposition the camera.
    ''' </summary>
    Private wheelP As Integer
    ''' <summary>
    ''' Which edge of the door txtDH refers to once the level changes: "Yes" left, "No" right.
    ''' </summary>
    Private al As String = ""
    ''' <summary>
    ''' The panel label last clicked with the right button, for the popup items.
    ''' </summary>
    Private PanelDelete As Label

#Region " Order & Status "
    ''' <summary>
    ''' Puts the form's inputs back to a blank layout: opening sizes 0, ckHandleLeft cleared, ckBulb
    ''' checked, both walls Plumb, and ckNORREVO and the handle restored from the saved options.
    ''' Check box changes here can fire CheckBox_CheckedChanged, which redraws.
    ''' </summary>
    Private Sub loadDefaults()
        ckNORREVO.Checked = optNORREVO
        ' The saved handle index is applied only when it is a valid list position; a negative or
        ' too-large value leaves cmbBarL as it is instead of raising an out-of-range error.
        If euroBTB >= 0 And euroBTB < cmbBarL.Items.Count Then cmbBarL.SelectedIndex = euroBTB
        txtTotal.Text = "0"
        txtFixed.Text = "0"
        txtExtra.Text = "0"
        ckHandleLeft.Checked = False
        ckBulb.Checked = True
        lblLW.Text = "Plumb"
        lblRW.Text = "Plumb"
    End Sub

    ''' <summary>
    ''' A configuration with errors is never saved on close: the user either cancels the close (No)
    ''' or closes without saving (Yes). An error-free one is saved first when logoutOnClose is set.
    ''' </summary>
    Private Sub frmEuroGlide_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If hasErrors(False) Then
            If MsgBox("Close Without Saving", MsgBoxStyle.YesNo, "EuroGlide") = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        Else
            If logoutOnClose Then saveThis(False)
        End If
        If logoutOnClose Then dbConfigInactive(SerialNum)

        ' The shared order state is cleared after the save, so the next opening of the form starts
        ' from nothing instead of the closed order.
        SerialNum = Nothing
        euroGlideReset()
        NS_Parts = Nothing
        custPrice = Nothing
        frmLoaded = False
        Loading = False
    End Sub

    ''' <summary>
    ''' Builds a fresh 87-slot order record (indexes 0 to 86): slot 0 serial, 2 status 1, 3
    ''' location, 4 customer number. Status 1 is the one StatusOK_toMaintain treats as editable, and
    ''' slot 15 left "" makes createPdf print "not ordered". Slots not set stay Nothing.
    ''' </summary>
    Private Function newOrder(ByVal serial As String) As String()
        Dim tmp(0 To 86) As String
        tmp(0) = serial
        tmp(4) = tCust1.Text
        tmp(3) = tLoc.Text
        tmp(2) = 1
        tmp(5) = ""
        tmp(6) = ""
        tmp(15) = ""
        tmp(18) = ""
        newOrder = tmp
    End Function

    ''' <summary>
    ''' Turns the editing controls on or off together from OK_toMaintain. ckFabDoor follows
    ''' OK_toSubmit instead, and the quote button stays usable when editing is locked but no quote
    ''' is attached yet for SerialNum.
    ''' </summary>
    Private Sub setForm_OK_toMaintain()
        btnSave.Enabled = OK_toMaintain
        pnlSizes.Enabled = OK_toMaintain
        pnlOptions.Enabled = OK_toMaintain
        mnuCustomer.Enabled = OK_toMaintain
        mnuDefaults.Enabled = OK_toMaintain
        mnuOptions.Enabled = OK_toMaintain
        btnMailQuote.Enabled = OK_toMaintain
        btnDefault.Enabled = OK_toMaintain
        ckFabDoor.Enabled = OK_toSubmit()
        btnQuote.Enabled = OK_toMaintain
        If Not btnQuote.Enabled And Not quoteAttached(SerialNum) Then btnQuote.Enabled = True
    End Sub

    ''' <summary>
    ''' Decides OK_toMaintain from the status in MyOrder(2) and the user's role, then applies it to
    ''' the controls. Production users never edit; status 1, or allowChangeAfterOrder, allows it;
    ''' status 8 allows it for admins. Any other status locks the form with a message, and status 4
    ''' also shows the revise-date button to admins and to CSRs whose MyUser(21) is "1".
    ''' </summary>
    Private Sub StatusOK_toMaintain()
        ssStatus.Text = Status_toString(MyOrder(2), MyOrder(68))
        If RoleIsProduction() Then
            OK_toMaintain = False
            btnNew.Enabled = False
            mnuToDirect.Visible = False
        Else
            If MyOrder(2) = 1 OrElse allowChangeAfterOrder() Then
                OK_toMaintain = True
            ElseIf MyOrder(2) = 8 And RoleIsAdmin() Then
                OK_toMaintain = True
            Else
                OK_toMaintain = False
                MsgBox("This configuration is not in a status that can be maintained" & vbCrLf & "However, you may create a new configuration from this instance", MsgBoxStyle.Information)
                If MyOrder(2) = 4 Then
                    If RoleIsAdmin() Or (RoleIsCSR() And MyUser(21) = "1") Then btnReviseDate.Visible = True
                End If
            End If
        End If
        setForm_OK_toMaintain()
    End Sub

    ''' <summary>
    ''' In-house users may submit when OK_toSubmit allows it or when status 8 meets an admin; other
    ''' users only from status 1 or 10, and only if their role can submit. The status bar text is
    ''' refreshed as a side effect.
    ''' </summary>
    Private Function StatusOK_toSubmit() As Boolean
        ssStatus.Text = Status_toString(MyOrder(2), MyOrder(68))
        If inhouse Then
            If OK_toSubmit() Then
                StatusOK_toSubmit = True
            ElseIf MyOrder(2) = 8 And RoleIsAdmin() Then
                StatusOK_toSubmit = True
            Else
                StatusOK_toSubmit = False
            End If
        Else
            If MyOrder(2) = 1 Or MyOrder(2) = 10 Then
                StatusOK_toSubmit = RoleIsCustomerCanSubmit()
            Else
                StatusOK_toSubmit = False
            End If
        End If
        ' Applied last, so it overrides every case above: an empty customer number or one of "1",
        ' "3" or "10" can never submit.
        If tCust1.Text = "" OrElse tCust1.Text = "1" OrElse tCust1.Text = "3" OrElse tCust1.Text = "10" Then StatusOK_toSubmit = False
    End Function

    ''' <summary>
    ''' Shows one label a side panel; the wall outage label moves below the last one.
    ''' </summary>
    Private Sub ActivePanelDisplay()
        ' Only three labels exist per side, so counts above three are cut to three and further
        ' panels get no label.
        Dim ll() As Label = {lblL1, lblL2, lblL3}
        Dim rl() As Label = {lblR1, lblR2, lblR3}
        Dim lp As Integer, rp As Integer
        ' The loop counts filled slots anywhere in the array and walks RightPanel with LeftPanel's
        ' bounds, so both arrays are expected to have the same length.
        For i = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then lp += 1
            If RightPanel(i) IsNot Nothing Then rp += 1
        Next
        lp = Math.Min(lp, 3)
        rp = Math.Min(rp, 3)
        For i = 0 To 2
            ll(i).Visible = i < lp
            If i < lp Then ll(i).Text = LeftPanel(i).pName
            rl(i).Visible = i < rp
            If i < rp Then rl(i).Text = RightPanel(i).pName
        Next
        lblPlumbDistL.Visible = False
        lblPlumbDistR.Visible = False
        ' The wall outage label drops one label row per visible panel. Example: with two left
        ' panels it sits at lblL1.Top plus twice the row gap, the spot of lblL3 if the rows are
        ' evenly spaced; with none it takes lblL1's place.
        lblLW.Top = lblL1.Top + lp * (lblL2.Top - lblL1.Top)
        lblRW.Top = lblR1.Top + rp * (lblR2.Top - lblR1.Top)
        ' The fixed panel is always named on the side opposite the handle, and the extra panel on
        ' the handle side.
        lblFixed.Text = "Fixed Panel" & IIf(ckHandleLeft.Checked, " (R)", " (L)")
        lblExtra.Text = "Extra Panel" & IIf(ckHandleLeft.Checked, " (L)", " (R)")
    End Sub
#End Region

#Region " Panels "
    ''' <summary>
    ''' Adds every filled RightPanel slot to the 3D shower as a new PanelDims, in order, and draws
    ''' it. Only the last one keeps the right wall outage from lblRW and lblPlumbDistR; the door,
    ''' the panel beside it and each earlier side panel are reset to Plumb with 0 distance. Each
    ''' RightPanel entry gets back its drawn slot index pi and the thickness actually drawn.
    ''' </summary>
    Private Sub SetPanelsRightOfDoor()
        Dim ex As Integer = Shower.pDims.Length
        Dim kk As Integer
        For kk = 0 To UBound(RightPanel)
            If RightPanel(kk) Is Nothing Then Continue For
            ' Before the first side panel is added, the panels that used to end the run on the
            ' right lose the wall outage, since a side panel now meets them instead of the wall.
            If kk = 0 Then
                Shower.pDims(0).lastPanelRight = False
                Shower.pDims(0).setRightOutage("Plumb", "0")
                DoorPanel.lastPanelRight = False
                DoorPanel.setRightOutage("Plumb", "0")
                ' With the handle on the right and an extra panel present, the extra panel is the
                ' one beside these side panels. Otherwise the fixed panel is.
                If Not ckHandleLeft.Checked And egExtra IsNot Nothing Then
                    egExtra.lastPanelRight = False
                    egExtra.setRightOutage("Plumb", "0")
                Else
                    egFixed.lastPanelRight = False
                    egFixed.setRightOutage("Plumb", "0")
                End If
            End If

            ' addPanel_3D grows Shower.pDims and returns the new slot's index, which replaces the
            ' starting value of ex before any use.
            ex = addPanel_3D(Shower)
            Shower.pDims(ex) = New PanelDims(RightPanel(kk).pType, RightPanel(kk).pLocation)
            Shower.pDims(ex).pIndex = kk
            Shower.pDims(ex).pWidth = RightPanel(kk).pWidth
            Shower.pDims(ex).levelL1 = RightPanel(kk).levelL1
            Shower.pDims(ex).pSeat1 = RightPanel(kk).pSeat1
            Shower.pDims(ex).levelL2 = RightPanel(kk).levelL2
            Shower.pDims(ex).pRise1 = RightPanel(kk).pRise1
            Shower.pDims(ex).plumbR1 = RightPanel(kk).plumbR1
            Shower.pDims(ex).pAngle = RightPanel(kk).pAngle
            Shower.pDims(ex).tAngle = RightPanel(kk).tAngle
            Shower.pDims(ex).pHeight = RightPanel(kk).pHeight
            Shower.pDims(ex).pHeight2 = RightPanel(kk).pHeight2
            Shower.pDims(ex).uHeight = RightPanel(kk).uHeight
            Shower.pDims(ex).pName = RightPanel(kk).pName
            Shower.pDims(ex).pGlColor = RightPanel(kk).pGlColor
            ' Thickness comes from EuroGGlassThickness(False), not from the stored side panel; the
            ' result is copied back into RightPanel further down.
            Shower.pDims(ex).pThick = EuroGGlassThickness(False)
            ' The panel added just before sits at ex - 1 and stops being the last one; this relies
            ' on each side panel taking the very next slot.
            If kk > 0 Then
                Shower.pDims(ex - 1).lastPanelRight = False
                Shower.pDims(ex - 1).setRightOutage("Plumb", "0")
                RightPanel(kk - 1).lastPanelRight = False
                RightPanel(kk - 1).setRightOutage("Plumb", "0")
            End If
            ' The bounds test must come first: when kk is the last index, RightPanel(kk + 1) would
            ' be out of range, and OrElse keeps it from being read. An empty next slot also ends
            ' the run.
            If kk = UBound(RightPanel) OrElse RightPanel(kk + 1) Is Nothing Then
                Shower.pDims(ex).lastPanelRight = True
                Shower.pDims(ex).setRightOutage(Me.lblRW.Text, Me.lblPlumbDistR.Text)
                RightPanel(kk).lastPanelRight = Shower.pDims(ex).lastPanelRight
                RightPanel(kk).setRightOutage(Me.lblRW.Text, Me.lblPlumbDistR.Text)
            End If
            RightPanel(kk).pi = ex
            RightPanel(kk).pIndex = Shower.pDims(ex).pIndex
            RightPanel(kk).pThick = Shower.pDims(ex).pThick

            DrawPanelE(Shower, Shower.pDims(ex))
            ' A towel bar is only drawn when the stored span is nonzero.
            If RightPanel(kk).mTbars.mTbarSpan <> 0 Then AddTbar_3D(Shower, Shower.pDims(ex), RightPanel(kk).mTbars)
        Next
    End Sub

    ''' <summary>
    ''' Carries the drawn Fixed or Extra panel into its stored panel (egFixed/egExtra); the hardware
    ''' added to the stored panel by hand is kept.
    ''' </summary>
    Private Sub setValues(ByVal stored As PanelDims, ByVal drawn As PanelDims)
        ' Nothing is copied when the stored panel is Nothing. mHardware is not among the copied
        ' fields, so hardware already on the stored panel is left as it is while its size and
        ' position follow the drawn one.
        If stored Is Nothing Then Exit Sub
        With stored
            .pi = drawn.pi
            .pType = drawn.pType
            .pLocation = drawn.pLocation
            .pName = drawn.pName
            .pThick = drawn.pThick
            .pGlColor = drawn.pGlColor
            .pIndex = drawn.pIndex
            .pWidth = drawn.pWidth
            .pHeight = drawn.pHeight
            .pHeight2 = drawn.pHeight2
            .uHeight = drawn.uHeight
            .pSeat1 = drawn.pSeat1
            .pRise1 = drawn.pRise1
            .levelL1 = drawn.levelL1
            .levelL2 = drawn.levelL2
            .plumbR1 = drawn.plumbR1
            .pAngle = drawn.pAngle
            .lastPanelLeft = drawn.lastPanelLeft
            .lastPanelRight = drawn.lastPanelRight
            .plumbLW = drawn.plumbLW
            .plumbLW_v = drawn.plumbLW_v
            .plumbLS = drawn.plumbLS
            .plumbLD = drawn.plumbLD
            .plumbRW = drawn.plumbRW
            .plumbRW_v = drawn.plumbRW_v
            .plumbRS = drawn.plumbRS
            .plumbRD = drawn.plumbRD
            .mTbars = drawn.mTbars
        End With
    End Sub

    ''' <summary>
    ''' The Fixed and Extra panels take the hardware stored on egFixed/egExtra; side panels take
    ''' theirs as in the other series.
    ''' </summary>
    Private Sub addEuroManualClamps(ByVal ishower As tShower, ByVal thisPanel As PanelDims, ByVal side As iLoc, ByVal index As Integer)
        ' Fixed and Extra panels place the hardware listed on egFixed or egExtra; any other panel,
        ' or a Fixed or Extra whose stored copy is Nothing, goes to addManualClamps unchanged.
        ' Each item picks its cutout by type, and types other than GTG, Clamp and NoFab are
        ' skipped.
        Dim stored As PanelDims = Nothing
        If thisPanel.pName = "Fixed" Then stored = egFixed
        If thisPanel.pName = "Extra" Then stored = egExtra
        If stored Is Nothing Then
            addManualClamps(ishower, thisPanel, side, index)
            Exit Sub
        End If
        Dim wallEdge As PanelEdges = IIf(side = iLoc.iLeft, PanelEdges.LeftEdge, PanelEdges.RightEdge)
        ' IIf evaluates both branches, so LeftPanel(0) and RightPanel(0) are both read whichever
        ' side is asked for, and both arrays must have a slot 0.
        Dim nextPanel As PanelDims = IIf(side = iLoc.iLeft, LeftPanel(0), RightPanel(0))
        Dim fab As cutoutDetails
        ' Expects stored.mHardware to be an array; an empty one places nothing.
        For c = 0 To stored.mHardware.Length - 1
            With stored.mHardware(c)
                If .mHardwareType = pnlHardwareTypes.GTG Then
                    ' Glass to glass joints default to the 180 degree cutout; a neighboring side
                    ' panel at plus or minus 90 switches it to GTG_90_FACE and at plus or minus
                    ' 135 to GTG_135_M. Example: nextPanel.pAngle of -90 gives GTG_90_FACE.
                    fab = cutoutDetails.GTG_180_Oper
                    If nextPanel IsNot Nothing Then
                        If Math.Abs(nextPanel.pAngle) = 90 Then fab = cutoutDetails.GTG_90_FACE
                        If Math.Abs(nextPanel.pAngle) = 135 Then fab = cutoutDetails.GTG_135_M
                    End If
                ElseIf .mHardwareType = pnlHardwareTypes.Clamp Then
                    ' On the wall edge either offset option gives GTW_Offset; on any other edge
                    ' only Offset2x2_Wall_Btm does; all remaining cases use GTW_Standard.
                    If .mHardwareLocation = wallEdge And (optGTW = GTWOptions.Offset2x2_Wall Or optGTW = GTWOptions.Offset2x2_Wall_Btm) Then
                        fab = setStdFab(GTW_Offset)
                    ElseIf .mHardwareLocation <> wallEdge And optGTW = GTWOptions.Offset2x2_Wall_Btm Then
                        fab = setStdFab(GTW_Offset)
                    Else
                        fab = setStdFab(GTW_Standard)
                    End If
                ElseIf .mHardwareType = pnlHardwareTypes.NoFab Then
                    fab = cutoutDetails.none
                Else
                    Continue For
                End If
                AddHardware_3D(ishower, thisPanel, .mHardwareType, .mHardwareLocation, .mHardwareOffset, .mOffsetFrom, fab)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Glass to wall clamps on the side edges of the Fixed and Extra panels.
    ''' </summary>
    Private Function countEG_GTWclampsAtWall() As Integer
        ' Counts only Clamp items on the left or right edge of egFixed and egExtra, skipping top
        ' and bottom clamps and panels or clamp lists that are Nothing. Example: a fixed panel
        ' with two left-edge clamps and one bottom clamp adds 2. Side panels are not counted.
        Dim n As Integer = 0
        For Each p As PanelDims In {egFixed, egExtra}
            If p Is Nothing OrElse p.mClamps Is Nothing Then Continue For
            For Each c In p.mClamps
                If c.mHardwareType = pnlHardwareTypes.Clamp AndAlso (c.mHardwareLocation = PanelEdges.LeftEdge OrElse c.mHardwareLocation = PanelEdges.RightEdge) Then n += 1
            Next
        Next
        Return n
    End Function

    ''' <summary>
    ''' The top bar runs over the fixed panel, door and extra panel and on over inline side panels;
    ''' at a 90 degree return it stops and an adapter clamp joins the next bar.
    ''' </summary>
    Private Sub CalculateHeader()
        ' The bar starts at the total opening and grows by each side panel from the door outward
        ' until an empty slot or a 90 degree panel; that panel is not added and counts once in
        ' eg90Count, so the count is 0, 1 or 2. Example: total 60 with left panels of 12 inline
        ' then 30 at 90 gives egBarLen 72 and eg90Count 1.
        egBarLen = dbl(txtTotal.Text)
        eg90Count = 0
        For Each sidePanels As PanelDims() In {LeftPanel, RightPanel}
            For i = 0 To UBound(sidePanels)
                If sidePanels(i) Is Nothing Then Exit For
                If Math.Abs(sidePanels(i).pAngle) = 90 Then
                    eg90Count += 1
                    Exit For
                End If
                egBarLen += sidePanels(i).pWidth
            Next
        Next
    End Sub

    ''' <summary>
    ''' Fills in a default handle only on an editable form with nothing chosen. The BP_Tbar value is
    ''' used as a list position, so cmbBarL's items must follow that enum's order.
    ''' </summary>
    Private Sub SetDefaultHandle()
        If Not OK_toMaintain Then Exit Sub
        If cmbBarL.SelectedIndex < 0 Then cmbBarL.SelectedIndex = BP_Tbar.Cpull_8
    End Sub

    ''' <summary>
    ''' Only side panels take the new glass color; the fixed and extra panels are not touched here.
    ''' RightPanel is walked with LeftPanel's bounds.
    ''' </summary>
    Private Sub resetPanelGlass()
        For x = 0 To UBound(LeftPanel)
            If LeftPanel(x) IsNot Nothing Then LeftPanel(x).pGlColor = cmbGlass.Text
            If RightPanel(x) IsNot Nothing Then RightPanel(x).pGlColor = cmbGlass.Text
        Next
    End Sub

    ''' <summary>
    ''' Tag of a panel label: F fixed, E extra, L1..R3 side panels. Also gives the panel next to it
    ''' toward the door.
    ''' </summary>
    Private Function taggedPanel(ByVal tag As String, ByRef loc As iLoc, ByRef idx As Integer, ByRef prev As PanelDims) As PanelDims
        Dim fixedLoc As iLoc = IIf(ckHandleLeft.Checked, iLoc.iRight, iLoc.iLeft)
        prev = Nothing
        idx = 0
        If tag = "F" Then
            loc = fixedLoc
            Return egFixed
        ElseIf tag = "E" Then
            loc = IIf(fixedLoc = iLoc.iLeft, iLoc.iRight, iLoc.iLeft)
            Return egExtra
        End If
        ' Side panel tags give the side by their first letter and a 1-based slot by their last
        ' digit. Example: "L2" gives left, idx 1, prev LeftPanel(0). For slot 0, prev is egExtra
        ' when it exists and the panel is on the extra side, otherwise egFixed. Tags F and E
        ' return idx 0 and prev Nothing.
        loc = IIf(_Left(tag, 1) = "L", iLoc.iLeft, iLoc.iRight)
        idx = dbl(_Right(tag, 1)) - 1
        Dim panels() As PanelDims = IIf(loc = iLoc.iLeft, LeftPanel, RightPanel)
        If idx > 0 Then
            prev = panels(idx - 1)
        ElseIf loc <> fixedLoc And egExtra IsNot Nothing Then
            prev = egExtra
        Else
            prev = egFixed
        End If
        Return panels(idx)
    End Function
#End Region

#Region " 3D View "
    ''' <summary>
    ''' Rebuilds the camera bitmap and drawing surfaces at PB1's current size on every call, so a
    ''' resized box is drawn at full size. Z is set to FOV * 9 (4500) only while still 0, so the
    ''' zoom survives later calls. It draws the shower but does not set PB1.Image; Set_3D and
    ''' Set_3D_View do that.
    ''' </summary>
    Public Sub my3d()
        With Camera
            .PictureBoxName = PB1.Name
            .Bmp = New Bitmap(PB1.Width, PB1.Height, System.Drawing.Imaging.PixelFormat.Format32bppRgb)
            .GBuf = System.Drawing.Graphics.FromImage(.Bmp)
            .Hdl = PB1.CreateGraphics
            .FOV = 500
            If .Z = 0 Then .Z = .FOV * 9
            .cWidth = PB1.Width
            .cHeight = PB1.Height
        End With
        setPanels()
        m3dShower.Draw(Shower)
    End Sub

    ''' <summary>
    ''' xyz is six comma-separated numbers in the order X, Y, Z, rx, ry, rz, e.g.
    ''' "0,0,4500,0,0.39,0". Val reads an unreadable part as 0, and fewer than six parts raise an
    ''' index error. my3d runs first, so these values overwrite its defaults.
    ''' </summary>
    Public Sub Set_3D(ByVal xyz As String)
        Dim Coord() = Split(xyz, ",")
        my3d()
        wheelP = 0
        Camera.X = Val(Coord(0))
        Camera.Y = Val(Coord(1))
        Camera.Z = Val(Coord(2))
        Camera.rx = Val(Coord(3))
        Camera.ry = Val(Coord(4))
        Camera.rz = Val(Coord(5))
        m3dShower.Draw(Shower)
        PB1.Image = Camera.Bmp
    End Sub

    ''' <summary>
    ''' The four view buttons turn the unit around the vertical axis: far left, left, right, far
    ''' right.
    ''' </summary>
    Private Sub Set_3D_View(sender As Object, e As EventArgs) Handles Button9.Click, Button8.Click, Button7.Click, Button10.Click
        ' Any other sender, Button7, keeps 0.39. The pan follows the turn, X = -ry / 0.39 * 300,
        ' so Button9 gives 600, Button8 300, Button7 -300 and Button10 -600. Z goes back to FOV *
        ' 9 and the wheel total to 0.
        Dim ry As Single = 0.39
        If sender Is Button9 Then ry = -0.78
        If sender Is Button8 Then ry = -0.39
        If sender Is Button10 Then ry = 0.78
        my3d()
        wheelP = 0
        Camera.X = -ry / 0.39 * 300
        Camera.Y = 0
        Camera.rx = 0
        Camera.ry = ry
        Camera.rz = 0
        Camera.Z = Camera.FOV * 9
        m3dShower.Draw(Shower)
        PB1.Image = Camera.Bmp
    End Sub

    ''' <summary>
    ''' Left drag sets rx from vertical and ry from horizontal distance at 0.02 per pixel; right
    ''' drag pans 10 units per pixel. Each is measured from mouseD, so a new drag starts from zero
    ''' instead of adding to the last view. A value outside its range is ignored and the previous
    ''' one kept. Example: 30 pixels down sets rx to 0.6, while 60 pixels (1.2) leaves rx unchanged.
    ''' </summary>
    Private Sub PB1_MouseMove(sender As Object, e As MouseEventArgs) Handles PB1.MouseMove, PB1.MouseWheel
        Dim X As Single = mouseD.X
        Dim Y As Single = mouseD.Y
        ' Plain moves with no button, no Shift and no wheel exit early without redrawing.
        If e.Button = MouseButtons.None And Not Control.ModifierKeys = Keys.Shift And e.Delta = 0 Then Exit Sub
        With Camera
            Select Case e.Button
                Case MouseButtons.Left
                    Dim rotX As Single = (e.Y - Y) * 0.02
                    If rotX > -0.3 And rotX < 1.2 Then .rx = rotX
                    Dim rotY As Single = (X - e.X) * 0.02
                    If rotY > -3 And rotY < 3 Then .ry = rotY
                Case MouseButtons.Right
                    Dim tX As Single = (e.X - X) * 10
                    If tX > -(.FOV * 8) And tX < .FOV * 8 Then .X = tX
                    Dim tY As Single = (e.Y - Y) * 10
                    If tY > -(.FOV * 5) And tY < .FOV * 5 Then .Y = tY
            End Select
            ' Z is taken from wheelP before the new delta is added, so each notch shows on the
            ' next wheel event: Z = FOV * 10 + wheelP. wheelP only grows while below 1500 and only
            ' shrinks while above -1100. Example: from 0, one 120 notch up sets Z to 5000, the
            ' next to 5120.
            If e.Delta <> 0 Then
                Dim z As Single = wheelP
                If z > -(.FOV * 10) And z < .FOV * 10 Then .Z = .FOV * 10 + z
                If (wheelP < 1500 And e.Delta > 0) Or (wheelP > -1100 And e.Delta < 0) Then wheelP += e.Delta
            End If
        End With
        m3dShower.Draw(Shower)
    End Sub

    Private Sub PB1_MouseDown(sender As Object, e As MouseEventArgs) Handles PB1.MouseDown
        mouseD = e.Location
    End Sub
#End Region

#Region " Control Events "
    ''' <summary>
    ''' Serves both boxes through late binding on sender: a double click selects the box's whole
    ''' text.
    ''' </summary>
    Private Sub tPO_MouseClick(sender As Object, e As EventArgs) Handles tPO.DoubleClick, tBuilder.DoubleClick
        sender.SelectAll()
    End Sub

    ''' <summary>
    ''' The height on entry is kept so TextBox_LostFocus can tell how much it changed.
    ''' </summary>
    Private Sub txtDH_GotFocus(sender As Object, e As EventArgs) Handles txtDH.GotFocus
        oldHeight = sender.Text
    End Sub

    ''' <summary>
    ''' Also wired to txtMultiplier.TextChanged, so each keystroke there redraws. A changed door
    ''' height passes the difference to AdjustPanelHeights, e.g. 72 to 74 passes 2, then recenters
    ''' the handle; a new door or extra width recenters it too. Every call ends in Display.
    ''' </summary>
    Private Sub TextBox_LostFocus(sender As Object, e As EventArgs) Handles txtPSL.LostFocus, txtPEL.LostFocus, txtTBL.LostFocus, txtPB.LostFocus,
        txtDH.LostFocus, txtDW.LostFocus, txtTotal.LostFocus, txtExtra.LostFocus, txtFixed.LostFocus, tPO.Leave, tBuilder.Leave, txtMultiplier.TextChanged
        If sender Is txtDH AndAlso txtDH.Text <> oldHeight Then
            AdjustPanelHeights(dbl(txtDH.Text) - dbl(oldHeight))
            centerHandle()
        End If
        If sender Is txtDW Or sender Is txtExtra Then centerHandle()
        Display()
    End Sub

    Private Sub CheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles ckHandleLeft.CheckedChanged, ckNORREVO.CheckedChanged, ckFabDoor.CheckedChanged,
        ckBulb.CheckedChanged, ckDam.CheckedChanged, ckLAngle.CheckedChanged, ckApplyFace.CheckedChanged
        ' These two boxes copy their state into the shared options before the redraw.
        If sender Is ckNORREVO Then optNORREVO = ckNORREVO.Checked
        If sender Is ckApplyFace Then applyFace = ckApplyFace.Checked
        Display()
    End Sub

    Private Sub DropDown_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDoor.SelectedIndexChanged, cmbFace.SelectedIndexChanged,
        cmbHoleL.SelectedIndexChanged, cmbPanelInstallB.SelectedIndexChanged, cmbPanelInstallW.SelectedIndexChanged
        ' Door type changes are applied only on an editable form and not while loading: the option
        ' index is stored, side panel glass is reset, a default handle is filled in and the handle
        ' recentered. The other drop-downs only redraw.
        If sender Is cmbDoor And OK_toMaintain And Not Loading Then
            euroGOpt = cmbDoor.SelectedIndex
            resetPanelGlass()
            SetDefaultHandle()
            centerHandle()
        End If
        Display()
    End Sub

    ''' <summary>
    ''' A glass change is pushed into every side panel before the redraw; a color change only
    ''' redraws.
    ''' </summary>
    Private Sub hardware_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGlass.SelectedIndexChanged, cmbColor.SelectedIndexChanged
        If sender Is cmbGlass Then resetPanelGlass()
        Display()
    End Sub

    ''' <summary>
    ''' The help box never keeps focus: on entry, focus moves forward to the next tab stop, without
    ''' wrapping past the last control.
    ''' </summary>
    Private Sub txtHelp_GotFocus(sender As Object, e As EventArgs) Handles txtHelp.GotFocus
        SelectNextControl(ActiveControl, True, True, True, False)
    End Sub

    ''' <summary>
    ''' Both fonts are made once per form and shared by all the hover labels, so hovering does not
    ''' create a new Font each time.
    ''' </summary>
    Private ReadOnly hoverFont As New Font("Microsoft Sans Serif", 9.0!, FontStyle.Underline Or FontStyle.Bold)
    Private ReadOnly plainFont As New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular)

    Private Sub labels_MouseHover(sender As Object, e As EventArgs) Handles lblLev.MouseEnter, lblLW.MouseEnter, lblRW.MouseEnter,
        lblL1.MouseEnter, lblL2.MouseEnter, lblL3.MouseEnter, lblR1.MouseEnter, lblR2.MouseEnter, lblR3.MouseEnter,
        lblFixed.MouseEnter, lblExtra.MouseEnter, lblNchFixed.MouseEnter, lblNchExtra.MouseEnter, lblSplit.MouseEnter, lblMax.MouseEnter, lblCenter.MouseEnter
        sender.Font = hoverFont
    End Sub

    Private Sub labels_MouseLeave(sender As Object, e As EventArgs) Handles lblLev.MouseLeave, lblLW.MouseLeave, lblRW.MouseLeave,
        lblL1.MouseLeave, lblL2.MouseLeave, lblL3.MouseLeave, lblR1.MouseLeave, lblR2.MouseLeave, lblR3.MouseLeave,
        lblFixed.MouseLeave, lblExtra.MouseLeave, lblNchFixed.MouseLeave, lblNchExtra.MouseLeave, lblSplit.MouseLeave, lblMax.MouseLeave, lblCenter.MouseLeave
        sender.Font = plainFont
    End Sub

    ''' <summary>
    ''' frmOutage gets LR from the first character of the label's Tag and HV from the last; the
    ''' label's text goes in and the dialog's answer is written back. After Dispose, the next use of
    ''' frmOutage gets a new default instance.
    ''' </summary>
    Private Sub Plumb_MouseDown(sender As Object, e As MouseEventArgs) Handles lblLW.MouseDown, lblRW.MouseDown
        frmOutage.HV = _Right(sender.Tag, 1)
        frmOutage.LR = _Left(sender.Tag, 1)
        frmOutage.val = sender.Text
        frmOutage.ShowDialog()
        sender.Text = frmOutage.val
        frmOutage.Dispose()
        Display()
    End Sub

    ''' <summary>
    ''' Compares the level value before and after the dialog and shifts side panel heights on one
    ''' side by the change. al keeps the user's answer about which edge txtDH measures, so the
    ''' question is asked once; it is cleared when the label returns to "Level". Example: levVal
    ''' going from 0 to 0.5 with al "Yes" adds 0.5 to each right panel.
    ''' </summary>
    Private Sub Level_Change(sender As Object, e As EventArgs) Handles lblLev.Click
        Dim wasValue As Single = levVal(lblLev.Text)
        frmOutage.HV = _Right(sender.Tag, 1)
        frmOutage.LR = _Left(sender.Tag, 1)
        frmOutage.val = sender.Text
        frmOutage.ShowDialog()
        sender.Text = frmOutage.val
        frmOutage.Dispose()

        Dim nowValue As Single = levVal(lblLev.Text)
        If wasValue <> nowValue Then
            If al = "Yes" Then
                fixPanelHeight_RightOfDoor(nowValue - wasValue)
            ElseIf al = "No" Then
                fixPanelHeight_LeftOfDoor(nowValue - wasValue)
            ElseIf MsgBox("Does Door Height of " & txtDH.Text & " Apply to the Left edge of the door?" & vbCrLf & "YES - " & txtDH.Text & " is the Left Side" & vbCrLf & "NO - " & txtDH.Text & " is the Right Side", MsgBoxStyle.YesNo, "Out of Level Reference") = MsgBoxResult.Yes Then
                fixPanelHeight_RightOfDoor(nowValue - wasValue)
                al = "Yes"
            Else
                fixPanelHeight_LeftOfDoor(nowValue - wasValue)
                al = "No"
            End If
        End If
        If lblLev.Text = "Level" Then al = ""
        Display()
    End Sub

    ''' <summary>
    ''' Raises or lowers each right-side panel by htDif on all three heights; left panels and the
    ''' door are not changed here. Zero does nothing.
    ''' </summary>
    Private Sub fixPanelHeight_RightOfDoor(ByVal htDif As Single)
        If htDif = 0 Then Exit Sub
        For i = 0 To UBound(RightPanel)
            If RightPanel(i) IsNot Nothing Then
                RightPanel(i).pHeight += htDif
                RightPanel(i).pHeight2 += htDif
                RightPanel(i).uHeight += htDif
            End If
        Next
    End Sub

    ''' <summary>
    ''' Left click edits the side panel, right click opens the popup.
    ''' </summary>
    Private Sub sidePanel_MouseDown(sender As Object, e As MouseEventArgs) Handles lblL1.MouseDown, lblL2.MouseDown, lblL3.MouseDown,
        lblR1.MouseDown, lblR2.MouseDown, lblR3.MouseDown
        ' A right click records the label in PanelDelete so the popup's menu items know which
        ' panel they act on.
        If e.Button = MouseButtons.Right Then
            PanelDelete = sender
            Popup.Show(sender, e.Location)
            Exit Sub
        End If
        Dim loc As iLoc, idx As Integer, prev As PanelDims = Nothing
        ' Left click edits the panel in frmEuroAddPanel; the slot is replaced only when the dialog
        ' reports saved.
        Dim p As PanelDims = taggedPanel(sender.Tag, loc, idx, prev)
        frmEuroAddPanel.thisPanel = p
        frmEuroAddPanel.thisIndex = idx
        frmEuroAddPanel.thisLocation = loc
        frmEuroAddPanel.thisUnitH = txtDH.Text
        frmEuroAddPanel.thisGlass = cmbGlass.SelectedItem
        frmEuroAddPanel.editMode = True
        frmEuroAddPanel.ShowDialog()
        If frmEuroAddPanel.saved Then
            If loc = iLoc.iLeft Then LeftPanel(idx) = frmEuroAddPanel.thisPanel Else RightPanel(idx) = frmEuroAddPanel.thisPanel
        End If
        frmEuroAddPanel.Dispose()
        Display()
    End Sub

    ''' <summary>
    ''' Either button opens the Fixed or Extra panel's hardware; the right one offers the popup.
    ''' </summary>
    Private Sub fixedExtra_MouseDown(sender As Object, e As MouseEventArgs) Handles lblFixed.MouseDown, lblExtra.MouseDown
        ' Both buttons record the label, so the popup's items and the direct hardware call act on
        ' this panel.
        PanelDelete = sender
        If e.Button = MouseButtons.Right Then
            Popup.Show(sender, e.Location)
        Else
            mnuAddHardwareEuro_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Shared by the menu item and a left click on lblFixed or lblExtra; it uses the last label
    ''' stored in PanelDelete. A saved result replaces the matching panel, and for Fixed or Extra
    ''' the towel bar copy egFixedTB or egExtraTB is refreshed from its mTbars as well.
    ''' </summary>
    Private Sub mnuAddHardwareEuro_Click(sender As Object, e As EventArgs) Handles mnuAddHardwareEuro.Click
        If PanelDelete Is Nothing Then Exit Sub
        Dim loc As iLoc, idx As Integer, prev As PanelDims = Nothing
        Dim p As PanelDims = taggedPanel(PanelDelete.Tag, loc, idx, prev)
        If p Is Nothing Then Exit Sub
        frmEuroHardware.thisPanel = p
        If prev IsNot Nothing Then frmEuroHardware.prevPanel = prev
        frmEuroHardware.thisLocation = loc
        frmEuroHardware.thisIndex = idx
        frmEuroHardware.ShowDialog()
        If frmEuroHardware.saved Then
            p = frmEuroHardware.thisPanel
            If PanelDelete.Tag = "F" Then
                egFixed = p
                egFixedTB = p.mTbars
            ElseIf PanelDelete.Tag = "E" Then
                egExtra = p
                egExtraTB = p.mTbars
            ElseIf loc = iLoc.iLeft Then
                LeftPanel(idx) = p
            Else
                RightPanel(idx) = p
            End If
        End If
        frmEuroHardware.Dispose()
        Display()
    End Sub

    ''' <summary>
    ''' Same steps as mnuAddHardwareEuro_Click but through frmHardware, and egFixedTB and egExtraTB
    ''' are left unchanged.
    ''' </summary>
    Private Sub mnuAddHardware_Click(sender As Object, e As EventArgs) Handles mnuAddHardware.Click
        If PanelDelete Is Nothing Then Exit Sub
        Dim loc As iLoc, idx As Integer, prev As PanelDims = Nothing
        Dim p As PanelDims = taggedPanel(PanelDelete.Tag, loc, idx, prev)
        If p Is Nothing Then Exit Sub
        frmHardware.thisPanel = p
        If prev IsNot Nothing Then frmHardware.prevPanel = prev
        frmHardware.thisLocation = loc
        frmHardware.thisIndex = idx
        frmHardware.ShowDialog()
        If frmHardware.saved Then
            p = frmHardware.thisPanel
            If PanelDelete.Tag = "F" Then
                egFixed = p
            ElseIf PanelDelete.Tag = "E" Then
                egExtra = p
            ElseIf loc = iLoc.iLeft Then
                LeftPanel(idx) = p
            Else
                RightPanel(idx) = p
            End If
        End If
        frmHardware.Dispose()
        Display()
    End Sub

    ''' <summary>
    ''' Notch of the Fixed (tag F) or Extra (tag E) panel.
    ''' </summary>
    Private Sub notch_MouseDown(sender As Object, e As MouseEventArgs) Handles lblNchFixed.MouseDown, lblNchExtra.MouseDown
        ' taggedPanel is called only for its loc result, which tells frmEuroNotch the side. The
        ' four values are read back when the dialog closes with no saved check, so whatever it
        ' holds then becomes the notch; Seat and Rise go through dbl.
        Dim isFixed As Boolean = sender.Tag = "F"
        Dim loc As iLoc, idx As Integer, prev As PanelDims = Nothing
        taggedPanel(sender.Tag, loc, idx, prev)
        frmEuroNotch.Tag = IIf(loc = iLoc.iLeft, "L", "R")
        frmEuroNotch.Seat = IIf(isFixed, egFixedSeat, egExtraSeat)
        frmEuroNotch.Rise = IIf(isFixed, egFixedRise, egExtraRise)
        frmEuroNotch.Level = IIf(isFixed, egFixedSeatLev, egExtraSeatLev)
        frmEuroNotch.Plumb = IIf(isFixed, egFixedRisePlm, egExtraRisePlm)
        frmEuroNotch.ShowDialog()
        If isFixed Then
            egFixedSeat = dbl(frmEuroNotch.Seat)
            egFixedRise = dbl(frmEuroNotch.Rise)
            egFixedSeatLev = frmEuroNotch.Level
            egFixedRisePlm = frmEuroNotch.Plumb
        Else
            egExtraSeat = dbl(frmEuroNotch.Seat)
            egExtraRise = dbl(frmEuroNotch.Rise)
            egExtraSeatLev = frmEuroNotch.Level
            egExtraRisePlm = frmEuroNotch.Plumb
        End If
        frmEuroNotch.Dispose()
        Display()
    End Sub

    ''' <summary>
    ''' The part of the opening beside the door, as Display reckons the fixed panel (the extra panel
    ''' counts 2 less for its overlap).
    ''' </summary>
    Private Function panelRoom() As Single
        ' Example: total 60 with no extra panel gives 62; with a 20 inch extra panel it gives 60 +
        ' 2 - 18 = 44. An extra width of 0 or less subtracts nothing.
        Return dbl(txtTotal.Text) + 2 - IIf(dbl(txtExtra.Text) > 0, dbl(txtExtra.Text) - 2, 0)
    End Function

    ''' <summary>
    ''' Door and fixed panel the same width.
    ''' </summary>
    Private Sub lblSplit_Click(sender As Object, e As EventArgs) Handles lblSplit.Click
        If dbl(txtTotal.Text) = 0 Then Exit Sub
        ' Half the room, rounded down to a sixteenth. Example: room 63.1 gives 31.55, times 16 is
        ' 504.8, floored to 504, so the door is 31.5.
        txtDW.Text = Math.Floor(panelRoom() / 2 * 16) / 16
        centerHandle()
        Display()
    End Sub

    ''' <summary>
    ''' The widest door that still recesses behind the fixed panel (fixed at least 80% of the door),
    ''' up to the 36" door limit.
    ''' </summary>
    Private Sub lblMax_Click(sender As Object, e As EventArgs) Handles lblMax.Click
        If dbl(txtTotal.Text) = 0 Then Exit Sub
        ' A door d with fixed panel room - d of at least 0.8 d gives d up to room / 1.8. Example:
        ' room 62 gives 34.44, rounded down to 34.4375; room 72 gives 40, capped at 36.
        txtDW.Text = Math.Min(36, Math.Floor(panelRoom() / 1.8 * 16) / 16)
        centerHandle()
        Display()
    End Sub

    ''' <summary>
    ''' An extra panel as wide as the fixed panel, so the door sits in the middle of the opening.
    ''' </summary>
    Private Sub lblCenter_Click(sender As Object, e As EventArgs) Handles lblCenter.Click
        ' Example: total 80 and door 30 give (80 - 30 + 4) / 2 = 27. Nothing changes when the
        ' width would be 0 or less or there is no door width.
        Dim ew As Single = (dbl(txtTotal.Text) - dbl(txtDW.Text) + 4) / 2
        If ew <= 0 Or dbl(txtDW.Text) = 0 Then Exit Sub
        txtExtra.Text = Math.Floor(ew * 16) / 16
        centerHandle()
        Display()
    End Sub
#End Region

#Region " Menus & Buttons "
    ''' <summary>
    ''' Each of these dialogs runs modally and is disposed before the redraw, so its changes show at
    ''' once.
    ''' </summary>
    Private Sub mnuDeductions_Click(sender As Object, e As EventArgs) Handles mnuDeductions.Click
        frmEuroDeductions.ShowDialog()
        frmEuroDeductions.Dispose()
        Display()
    End Sub

    Private Sub mnuDoorLower_Click(sender As Object, e As EventArgs) Handles mnuDoorLower.Click
        frmEuroDoorLower.ShowDialog()
        frmEuroDoorLower.Dispose()
        Display()
    End Sub

    ''' <summary>
    ''' Each print button produces one kind of PDF through createPdf, which saves first and opens
    ''' the file.
    ''' </summary>
    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        createPdf(pdfs.Load)
    End Sub

    Private Sub btnProd_Click(sender As Object, e As EventArgs) Handles btnProd.Click
        createPdf(pdfs.Prod)
    End Sub

    Private Sub btnGlass_Click(sender As Object, e As EventArgs) Handles btnGlass.Click
        createPdf(pdfs.Glass)
    End Sub

    Private Sub btnLabel_Click(sender As Object, e As EventArgs) Handles btnLabel.Click
        createPdf(pdfs.Label)
    End Sub

    Private Sub btnQuote_Click(sender As Object, e As EventArgs) Handles btnQuote.Click
        createPdf(pdfs.Quote)
    End Sub

    Private Sub btnProject_Click(sender As Object, e As EventArgs) Handles btnProject.Click
        ShowProjectDetail()
    End Sub

    Private Sub btnTransaction_Click(sender As Object, e As EventArgs) Handles btnTransaction.Click
        frmAssemblyStatus.Serial = CStr(SerialNum)
        frmAssemblyStatus.ShowDialog()
        frmAssemblyStatus.Dispose()
    End Sub

    ''' <summary>
    ''' Grows the array by one and puts val at the end. Starting from an empty {} (UBound -1), the
    ''' first call fills index 0.
    ''' </summary>
    Private Sub addQuoteData(ByRef myData() As String, ByVal val As String)
        Dim x = UBound(myData)
        ReDim Preserve myData(x + 1)
        myData(x + 1) = val
    End Sub

    ''' <summary>
    ''' Builds the quote's description lines in a fixed order, skipping sizes of 0 and unchecked
    ''' options. Mounting lines appear only with a side panel in slot 0 or a fixed panel: one line
    ''' when base and wall match, else one per method that is not "Nothing".
    ''' </summary>
    Private Function collectQuoteData() As String()
        Dim qdata() As String = {}
        addQuoteData(qdata, "Door: " & cmbDoor.Text)
        If cmbBarL.Text <> "" Then addQuoteData(qdata, "Handle: " & cmbBarL.Text)
        If dbl(txtFixed.Text) > 0 Then addQuoteData(qdata, "Fixed Panel: " & Frac(dbl(txtFixed.Text)))
        If dbl(txtExtra.Text) > 0 Then addQuoteData(qdata, "Extra Panel: " & Frac(dbl(txtExtra.Text)))
        If LeftPanel(0) IsNot Nothing Or RightPanel(0) IsNot Nothing Or dbl(txtFixed.Text) > 0 Then
            If optPanelInstallB = optPanelInstallW Then
                addQuoteData(qdata, "Panel Mounting: " & optPanelInstallB)
            Else
                If optPanelInstallB <> "Nothing" Then addQuoteData(qdata, "Panel Mounting - Base: " & optPanelInstallB)
                If optPanelInstallW <> "Nothing" Then addQuoteData(qdata, "Panel Mounting - Wall: " & optPanelInstallW)
            End If
        End If
        If ckDam.Checked Then addQuoteData(qdata, "Door Dam")
        If egDoorBelowCurb > 0 Then addQuoteData(qdata, "Door Hangs Below Curb: " & Frac(egDoorBelowCurb))
        If optNORREVO Then addQuoteData(qdata, "NORREVO Glass Protection")
        Return qdata
    End Function

    Private Function collectQuotePrice() As String
        ' X is the cube item's price times CustGLs.Length, the amount norrevoDifference adds or
        ' removes.
        Dim X As Single = CustGLs.Length * getItemPrice("T-NORREVO-CUBE")
        ' Customer roles see the shown price: times the multiplier when both are numbers (the
        ' multiplier then also serves as the discount), the plain list price for list customers,
        ' or the BOM net price otherwise. Other users get the stored quote price in MyOrder(21) at
        ' status 10, MyOrder(22) at status 4, or the BOM net price.
        If RoleIsCustomerList() Or RoleIsCustomerNet() Then
            If IsNumeric(lblPrice.Text) And IsNumeric(txtMultiplier.Text) Then
                Return norrevoDifference(dbl(lblPrice.Text) * dbl(txtMultiplier.Text), X, dbl(txtMultiplier.Text))
            ElseIf RoleIsCustomerList() Then
                Return norrevoDifference(dbl(lblPrice.Text), X, 1.0)
            Else
                Return norrevoDifference(unitBOM.BomNetPrice, X)
            End If
        ElseIf MyOrder(2) = 10 Then
            Return norrevoDifference(dbl(MyOrder(21)), X)
        ElseIf MyOrder(2) = 4 Then
            Return norrevoDifference(dbl(MyOrder(22)), X)
        Else
            Return norrevoDifference(unitBOM.BomNetPrice, X)
        End If
    End Function

    ''' <summary>
    ''' Returns the price plus the price with the NORREVO choice flipped, the amount scaled by the
    ''' discount. A discount of 0 means unitBOM.Discount and gets no "*", so an explicit zero
    ''' discount cannot be passed. Example: 1000, X 50, discount 0.6 with optNORREVO on gives
    ''' "1000.00 ( 970.00 without NORREVO )*".
    ''' </summary>
    Private Function norrevoDifference(ByVal thisprice As Single, ByVal DFIamount As Single, Optional ByVal discount As Single = 0) As String
        Dim unitDisc As Single = IIf(discount = 0, unitBOM.Discount, discount)
        Dim discMark As String = IIf(discount = 0, "", "*")
        If optNORREVO Then
            Return thisprice.ToString("#.00") & " ( " & (thisprice - DFIamount * unitDisc).ToString("#.00") & " without NORREVO )" & discMark
        Else
            Return thisprice.ToString("#.00") & "  ( " & (thisprice + DFIamount * unitDisc).ToString("#.00") & " with NORREVO )" & discMark
        End If
    End Function

    ''' <summary>
    ''' Saves first and returns "" without a document when errors remain. For an ordered
    ''' configuration the saved BOM replaces the working one, keeping the working glass lites, and
    ''' the glass is saved. A failure to open the file is ignored and the path still returned; it
    ''' stays "" for a pdf kind not listed.
    ''' </summary>
    Private Function createPdf(ByVal pdf As pdfs, Optional ByVal show As Boolean = True) As String
        saveThis(True)
        If hasErrors(False) Then Return ""
        PB1.Image = Camera.Bmp

        Dim i As String = MyOrder(14)
        ' The date comes from MyOrder(19) only when MyOrder(15) is filled; an empty slot 15 prints
        ' "not ordered".
        Dim d As String = IIf(MyOrder(15) = "", "not ordered", CDate_(MyOrder(19), "M/d/yy"))
        Dim m As String = cmbColor.Text & " / " & cmbGlass.Text
        ' Glass Only and Hardware Only keep just the glass or just the color in the material text;
        ' other choices show both.
        If optGlazedKD = "Glass Only" Then
            m = cmbGlass.Text
        ElseIf optGlazedKD = "Hardware Only" Then
            m = cmbColor.Text
        End If
        Dim mp As String = MyOrder(20)
        Dim t As String = "Euro Glide Custom Ordering : "
        Dim mq As String = dbl(MyOrder(35))
        Dim c1 As String = "(" & tCust1.Text & ") " & tCust2.Text
        Dim nt As String = customer(15)
        ' Help text becomes one line with "||" for breaks and the "ATTENTION : ||" header removed,
        ' led by "||" when additionalNotes is not empty. Example: "ATTENTION : ", CrLf, "! Powder
        ' Coated color option, Extended lead time ", CrLf becomes "! Powder Coated color option,
        ' Extended lead time ||". An "ERRORS : ||" header is kept.
        Dim h As String = IIf(txtHelp.Text <> "", IIf(additionalNotes <> "", "||", "") & txtHelp.Text.Replace(vbCrLf, "||").Replace(". ", ". ||    ").Replace("ATTENTION : ||", ""), "")
        Dim hinge As String = IIf(ckHandleLeft.Checked, "Handle Left", "Handle Right")

        If Ordered_Status() Then
            Dim localbom As qeBOM = loadBOM(SerialNum)
            ' The loop walks unitBOM's count and indexes localbom with it, so both BOMs must list
            ' the same items in the same order.
            For n = 0 To unitBOM.BomItemCount - 1
                If unitBOM(n).GlassLite IsNot Nothing Then localbom(n).GlassLite = unitBOM(n).GlassLite
            Next
            unitBOM = localbom
            SaveGlass(SerialNum, OK_toMaintain)
        End If

        Dim Filename As String = ""
        If pdf = pdfs.Load Then
            Filename = mPdfCreate.CreateLoadSheet(SerialNum, i, c1, tPO.Text, tBuilder.Text, d, mp, m, PB1.Image, unitBOM, t, hinge, nt, 1)
        ElseIf pdf = pdfs.Prod Then
            Filename = CreateProdSheet(SerialNum, i, c1, tPO.Text, tBuilder.Text, d, mp, m, PB1.Image, unitBOM, t, hinge, nt, 0, False, False)
        ElseIf pdf = pdfs.Glass Then
            Filename = CreateGlassSheet_M(SerialNum, i, c1, tPO.Text, tBuilder.Text, d, mp, m, PB1.Image, unitBOM, t, mq, hinge, nt)
        ElseIf pdf = pdfs.Label Then
            Filename = CreateUnitLabels(SerialNum, i, c1, tPO.Text, tBuilder.Text, d, mp, m, PB1.Image, unitBOM, t, nt, False, False)
        ElseIf pdf = pdfs.Quote Then
            Filename = CreateQuoteSheet(SerialNum, tCust2.Text, tPO.Text, tBuilder.Text, m, PB1.Image, unitBOM, t, tCust1.Text, collectQuoteData(), collectQuotePrice(), additionalNotes & h)
        End If
        Try
            If show Then openLink(Filename)
        Catch ex As Exception
        End Try
        Return Filename
    End Function

    ''' <summary>
    ''' Locks in a quote: saves, stops on errors, may ask about missing attachments, may send admins
    ''' and flagged CSRs to the project quote instead, then records the price with status 10 and
    ''' locks editing. The last prompt only decides whether the saved copy is also opened.
    ''' </summary>
    Private Sub btnMailQuote_Click(sender As Object, e As EventArgs) Handles btnMailQuote.Click
        saveThis(True)
        If hasErrors(False) Then Exit Sub
        If dbAttachCount(SerialNum) = 0 Then
            If MsgBox("Do you want to continue without customer original?", MsgBoxStyle.YesNo, "No Attachments") = MsgBoxResult.No Then Exit Sub
        End If
        If RoleIsAdmin() Or (RoleIsCSR() And MyUser(23) = "1") Then
            If MsgBox("Is this a Project Quote", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ShowProjectDetail()
                Exit Sub
            End If
        End If
        If MsgBox("Quote this configuration ?" & vbCrLf & "This will lockdown all configuration options selected" & vbCrLf, MsgBoxStyle.YesNo, "Quote") = MsgBoxResult.No Then Exit Sub

        ' The net price goes through "#.00" text and back, so it is rounded to cents, e.g.
        ' 1234.567 becomes 1234.57. The same value goes into MyOrder(21), where collectQuotePrice
        ' reads it at status 10.
        Dim unitPrice As Single = unitBOM.BomNetPrice.ToString("#.00")
        dbConfigQuoted(SerialNum, unitPrice)
        MyOrder(2) = 10
        MyOrder(21) = unitPrice
        OK_toMaintain = False
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        If Programmer() Then
            If MsgBox("Email Quote Documents?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then emailQuoteOutput(tBuilder.Text, createPdf(pdfs.Quote, False))
        End If
        saveQuotePdf(MsgBox("A copy of the Quote PDF can be found in attachments" & vbCrLf & "View this copy", MsgBoxStyle.YesNo, "Show Copy") = MsgBoxResult.Yes)
    End Sub

    ''' <summary>
    ''' The PDF is copied to tmpPath under the fixed name QEC_Quote, replacing any earlier copy, and
    ''' that copy is attached to the serial; the menu caption then shows the new attachment count.
    ''' </summary>
    Private Sub saveQuotePdf(ByVal show As Boolean)
        Dim tmpFile As String = createPdf(pdfs.Quote, show)
        _kill(tmpPath & QEC_Quote)
        My.Computer.FileSystem.CopyFile(tmpFile, tmpPath & QEC_Quote)
        dbAttachInsert(SerialNum, tmpPath & QEC_Quote)
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
    End Sub

    ''' <summary>
    ''' price and saved are read before Dispose, since a disposed default form instance is replaced
    ''' by a new one and its values would be lost. A saved project quote sets status 10 with the
    ''' project price and locks editing like a mail quote, but leaves Submit off and shows the
    ''' project button.
    ''' </summary>
    Private Sub ShowProjectDetail()
        frmProjectDetail.ShowDialog()
        Dim prc As Single = frmProjectDetail.price
        Dim itIsSaved As Boolean = frmProjectDetail.saved
        frmProjectDetail.Dispose()
        If itIsSaved Then
            Project = dbProject(CStr(SerialNum))
            dbConfigQuoted(SerialNum, prc)
            MyOrder(2) = CStr(10)
            MyOrder(21) = CStr(prc)
            OK_toMaintain = False
            mnuSubmit.Enabled = False
            setForm_OK_toMaintain()
            btnQuote.Enabled = True
            btnProject.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Writes summary fields for serial, or SerialNum when none is given, as "1"/"0" flags and
    ''' short codes. Powder coat colors get a "PC_" prefix unless they already contain "PC"; Glass
    ''' Only drops the color and Hardware Only sets glass to "KD". Thickness 0.5 gives "S2",
    ''' anything else "S8", and the jamb is on the side opposite the handle.
    ''' </summary>
    Private Sub updateUnitDetails(Optional serial As Long = 0)
        If serial = 0 Then serial = SerialNum
        Dim col As String = cmbColor.Text
        Dim gls As String = cmbGlass.Text
        Dim norrevo As String = IIf(ckNORREVO.Checked, "1", "0")
        Dim stock As String = IIf(lblIsStock.Text = "Stock Door", "1", "0")
        Dim fabdoor As String = IIf(ckFabDoor.Checked, "1", "0")
        Dim jamb As String = IIf(ckHandleLeft.Checked, "Hinge Right", "Hinge Left")
        Dim stdCount As String = "0", hvyCount As String = "0", seal As String = "0"
        Dim unit As String = ""

        If PowderCoat(col) And InStr(col, "PC") = 0 Then col = "PC_" & col
        If optGlazedKD = "Glass Only" Then col = ""
        If optGlazedKD = "Hardware Only" Then gls = "KD"

        ' With custom glass, BOM groups whose name starts with TEMP are scanned: quantities of
        ' TG-38 and TG-12 parts add to the standard count, TG-14 and TG-316 to the heavy count,
        ' and any listed code marks fab "F". Matching is by substring anywhere in the part name.
        ' Without custom glass these fields stay blank or "0".
        If hasCustomGlass(unitBOM) Then
            heavy = "H"
            unit = IIf(optGlazedKD = "Complete Unit", "U", "G")
            Dim tgFab As Single = 0, tgNbt As Single = 0
            fab = "N"
            For b As Integer = 0 To unitBOM.BomItemCount - 1
                If _Left(unitBOM(b).Name, 4) = "TEMP" Then
                    For x As Integer = 0 To unitBOM(b).ItemCount - 1
                        Dim part As String = unitBOM(b).Item(x).Part
                        If InStr(part, "TG-38") > 0 Or InStr(part, "TG-12") > 0 Then tgFab += unitBOM(b).Item(x).Qty
                        If InStr(part, "TG-14") > 0 Or InStr(part, "TG-316") > 0 Then tgNbt += unitBOM(b).Item(x).Qty
                        If InStr(part, "EFP") > 0 Or InStr(part, "EM") > 0 Or InStr(part, "NH") > 0 Or InStr(part, "NF") > 0 Or InStr(part, "HS") > 0 _
                            Or InStr(part, "HC") > 0 Or InStr(part, "EHP") > 0 Or InStr(part, "NC") > 0 Or InStr(part, "RADIUS") > 0 Then fab = "F"
                    Next
                End If
            Next
            stdCount = tgFab
            hvyCount = tgNbt
            seal = PanelCount().ToString
        Else
            heavy = ""
            fab = ""
        End If
        dbConfigUpdateDetails(serial, col, gls, txtDH.Text, norrevo, stock, fabdoor, heavy, unit, fab, stdCount, hvyCount, seal, IIf(EuroGGlassThickness(True) = 0.5, "S2", "S8"), jamb, "0", "0", unitBOM.Qty, BomWeight(unitBOM), "", prodDetail)
    End Sub

    ''' <summary>
    ''' Turns the configuration into a new Direct Glass order under a new serial: setup and door
    ''' assembly items become hardware lines, items starting with T or S become glass lites, and
    ''' others are dropped. The new order gets the customer data, details, BOM and attachments; the
    ''' original is marked converted and locked unless its status is 4 or 5.
    ''' </summary>
    Private Sub saveAsDirectGlass()
        ' Refuses when the help box shows the ERRORS header; colors starting with "PC" are refused
        ' next.
        If InStr(txtHelp.Text, "ERRORS") Then Exit Sub
        If _Left(cmbColor.Text, 2) = "PC" Then
            MsgBox("Powder Coated color options are not translatable to Direct Glass", MsgBoxStyle.OkCancel, "Error")
            Exit Sub
        End If
        If MsgBox("This will convert the configuration into a Direct Order consisting of a list of hardware and a list of glass requirments", MsgBoxStyle.OkCancel, "Are You Sure ?") = MsgBoxResult.Cancel Then Exit Sub

        saveThis(True)
        Dim newSerial As Long = dbGetNextSerial()
        ' A serial of 0 or less means none was issued; nothing is created and modifiedDescription
        ' has not been touched yet.
        If newSerial <= 0 Then Exit Sub
        Dim saveAsFile As String = tmpPath & newSerial & ".xml"
        ' modifiedDescription is cleared while the new order is built and put back at the end.
        Dim tmpDescription As String = modifiedDescription
        modifiedDescription = ""
        Dim UItems As New tDirect
        Dim alHdw As New List(Of hdwItem)
        Dim alGls As New List(Of glsLite)
        For b As Integer = 0 To unitBOM.BomItemCount - 1
            If isSetup(unitBOM(b).Name) Or isDoorAssy(unitBOM(b).Name) Then
                For j As Integer = 0 To unitBOM(b).ItemCount - 1
                    Dim oHdw As New hdwItem
                    oHdw.part = unitBOM(b)(j).Part
                    oHdw.desc = unitBOM(b)(j).Desc
                    ' Quantities are rounded to three decimals.
                    oHdw.quantity = Math.Round(unitBOM(b)(j).Qty, 3)
                    oHdw.UOM = unitBOM(b)(j).Uom
                    SeparateDescriptionForDirectOrder(unitBOM(b)(j), oHdw, cmbColor.Text)
                    alHdw.Add(oHdw)
                Next
            ElseIf _Left(unitBOM(b).Name, 1) = "T" Or _Left(unitBOM(b).Name, 1) = "S" Then
                alGls.Add(unitBOM(b).GlassLite)
            End If
        Next
        UItems.hardware = alHdw.ToArray
        UItems.panels = alGls.ToArray
        DirectConfigSave(saveAsFile, UItems)
        dbConfigInsert(newSerial, saveAsFile, "Direct Glass", SerialNum)
        dbConfigUpdateCustomer(newSerial, tLoc.Text, tCust1.Text, tPO.Text, tBuilder.Text)
        updateUnitDetails(newSerial)
        CalculateDirectGlassBOM(UItems)
        SaveBOM(newSerial, "Direct")
        Dim attachmessage As String = ""
        If dbl(dbAttachCount(SerialNum)) > 0 Then
            dbCopyAttachments(SerialNum, newSerial)
            attachmessage = " with Attachments included"
        End If
        If MyOrder(2) <> 4 And MyOrder(2) <> 5 Then
            dbConfigUpdateStatusConverted(SerialNum, newSerial)
            OK_toMaintain = False
            setForm_OK_toMaintain()
        End If
        MsgBox("This order has been converted to a Direct Glass order" & attachmessage & vbNewLine & "New Serial number is : " & newSerial, MsgBoxStyle.Information, newSerial & " Created")
        MyOrder(74) = newSerial
        modifiedDescription = tmpDescription
        Display()
    End Sub
#End Region

End Class
