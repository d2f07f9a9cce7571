' Edits one Pacific Series configuration. On Shown it either loads an existing order by SerialNum,
' claiming it unless another user holds it, or starts a new one. It then applies the customer,
' role and status rules that decide what can be maintained and submitted. Display is the one
' redraw path: it copies combo selections into the shared opt globals, lays out the side-panel
' labels and rebuilds the 3D picture, but does nothing until Shown sets frmLoaded. The LeftPanel
' and RightPanel arrays hold the shared panel state, which the label clicks, popup menu and level
' labels change through dialogs before calling Display. Closing saves when there are no errors,
' releases the claim and resets the shared state.
Partial Public Class frmPacific
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Door height; the panel dialog gets it as thisDoorH, and the left-of-door level fix subtracts
    ''' the level change from it.
    ''' </summary>
    Friend WithEvents txtDH As DimensionBox
    ''' <summary>
    ''' loadDefaults starts this equal to txtDH, and the left-of-door level fix shifts both by the
    ''' same amount, so the two stay in step there.
    ''' </summary>
    Friend WithEvents txtUH As DimensionBox
    Friend WithEvents lblLevT As Label

    ''' <summary>
    ''' Name of the level label last clicked; clicking the other one clears the remembered answer in
    ''' bj.
    ''' </summary>
    Private bi As String
    ''' <summary>
    ''' Remembered answer to the out-of-level question: "Yes" means door height is the left edge,
    ''' "No" the right edge, and "" means ask again.
    ''' </summary>
    Private bj As String

    ''' <summary>
    ''' Set by frmHingeSelection when its alternate cutout is chosen.
    ''' </summary>
    Public hingeSelectionAlt As Boolean
    ''' <summary>
    ''' Label last right-clicked; the Delete and Add Hardware menu items read its Tag to find the
    ''' panel they act on.
    ''' </summary>
    Dim PanelDelete As Label

    Sub Display()
        ' Both flags must allow it, so resizes and control changes during Load, or after closing,
        ' draw nothing.
        If frmLoaded = True And Loading = False Then
            ' Allow NORREVO for glass - Not showerguard
            ckNORREVO.Enabled = InStr(cmbGlass.Text, "Shower Guard") = 0
            ' The box is cleared only while the config can be maintained, so a locked config keeps
            ' its stored choice.
            If OK_toMaintain And ckNORREVO.Enabled = False Then
                ckNORREVO.Checked = False
            End If

            branch = _Left(tCust2.Text, 2)

            optHDColor = cmbColor.SelectedItem
            optGLColor = cmbGlass.SelectedItem
            optOptionGL = cmbOptionGL.SelectedItem
            optOptionTop = cmbOptionTop.SelectedItem
            optPanelInstallB = cmbPanelInstallB.SelectedItem
            optPanelInstallW = cmbPanelInstallW.SelectedItem
            ' The mounting override applies only when the unit has panels. Hiding it also clears it.
            If m3dPanel.hasPanels() Then
                ckTwoPoints.Visible = True
            Else
                ckTwoPoints.Visible = False
                ckTwoPoints.Checked = False
            End If

            ActivePanelDisplay()
            ' The hinge row of the chosen model gives its colours and cutout.
            lblHingeInfo.Text = lookupHingeInfo()
            If hingeFab <> "" Then lblFab.Text = hingeFab

            ' my3d rebuilds the panels and runs liveFeedback.
            my3d()
            ' The picture is taken only after my3d, so it shows the rebuilt model.
            PB1.Image = m3dPanel.Camera.Bmp
        End If
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus like Tab.
        If e.KeyCode = Keys.Enter Then
            ' The last argument stops wrapping, so unlike Tab, Enter on the last control leaves
            ' focus there; suppressing the key press keeps Enter from reaching the control.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmPacific_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Safe during construction because Display checks frmLoaded, which is not set until Shown.
        Display()
    End Sub

    Private Sub frmPacific_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor

        ' These tables are loaded before loadDefaults, and FormClosing sets the first two back to
        ' Nothing.
        NS_Parts = dbNS_Parts()
        custPrice = dbCustPrice()
        hinges = dbHinges()
        loadDefaults()
    End Sub

    Private Sub frmPacific_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Setting frmLoaded first lets every Display call below actually draw.
        frmLoaded = True
        logoutOnClose = True

        ssName.Text = MyUser(3)
        ssRole.Text = Role_toString(MyUser(4))
        ssEmail.Text = MyUser(6)
        ssLocation.Text = MyUser(5)

        If SerialNum > 0 Then
            ssSerial.Text = SerialNum
            ' Per-serial XML file in tmpPath that HeavyConfigOpen reads to restore the design.
            Dim fn As String = tmpPath & SerialNum.ToString & ".xml"
            MyOrder = dbConfig(SerialNum)

            ' Someone else has this configuration open.
            If MyOrder(80) <> "" And CType(MyOrder(2), Double) = 2 Then
                MsgBox(MyOrder(80) & " is in this configuration" & vbCrLf & vbCrLf & "OK - Close this config")
                ' Clearing logoutOnClose makes FormClosing skip both the save and dbConfigInactive
                ' for this record.
                logoutOnClose = False
                Me.Close()
                Exit Sub
            End If

            ' The record is claimed only after the in-use check passes.
            dbConfigActive(SerialNum)
            customer = dbCustomer(MyOrder(4))
            HeavyConfigOpen(fn)

            tCust1.Text = MyOrder(4)
            tLoc.Text = MyOrder(3)
            tPO.Text = MyOrder(5)
            tBuilder.Text = MyOrder(6)
            Display()
            ' This decides OK_toMaintain for an existing order; a new order sets it to True
            ' directly.
            StatusOK_toMaintain()

            If MyOrder(18) <> "" Then
                MsgBox(MyOrder(18), vbInformation, "ATTENTION: Order Notes")
            End If
        Else
            dbNextSerial()
            MyOrder = newOrder(SerialNum.ToString)
            ssSerial.Text = SerialNum
            ' The "new" tag lets the external-user branch load customer defaults only for a fresh
            ' configuration.
            ssSerial.Tag = "new"

            OK_toMaintain = True
        End If

        If inhouse Then
            ' An in-house user opening a config with no customer picks one and gets that
            ' customer's defaults.
            If tCust1.Text = "" Then
                selectCustomer()
                loadCustomerPacificDefaults(tCust1.Text, btnDefault, True, False)

                ' The dialog starts from the form's current NORREVO state, and its answer is
                ' copied back before it is disposed.
                frmNORREVO.ckNORREVO.Checked = ckNORREVO.Checked
                frmNORREVO.ShowDialog()
                ckNORREVO.Checked = frmNORREVO.ckNORREVO.Checked
                frmNORREVO.Dispose()
            Else
                customer = dbCustomer(tCust1.Text)
            End If
        Else
            mnuToDirect.Visible = False
            btnLabel.Visible = False
            ' External users are locked to the customer and location on their own user record.
            tCust1.Text = MyUser(7)
            tCust1.Enabled = False
            tLoc.Text = MyUser(5)
            tLoc.Enabled = False
            If tCust1.Text <> "" Then customer = dbCustomer(tCust1.Text)
            ' Defaults are applied only to new configurations, so reopening a saved one keeps its
            ' stored choices.
            If ssSerial.Tag = "new" Then loadCustomerPacificDefaults(tCust1.Text, btnDefault, True, False)
            txtMultiplier.Visible = RoleIsCustomer()
            ' For net-price customers a multiplier of "1" is shown blank.
            If RoleIsCustomerNet() And txtMultiplier.Text = "1" Then
                txtMultiplier.Text = ""
            End If
        End If

        ' Runs after all customer paths, so prices follow whichever customer was settled on above.
        If customer IsNot Nothing Then AdjustCustomerPricesToList(customer(10))

        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"

        MyOrder(4) = tCust1.Text
        MyOrder(3) = tLoc.Text
        mnuDefaults.Visible = ProgrammerMe()
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        Display()
        Project = dbProject(SerialNum)
        ' A linked project blocks submitting and moving to direct.
        If Project(0) <> "" Then
            mnuSubmit.Enabled = False
            mnuToDirect.Enabled = False
            ' VB's And binds tighter than Or, so this reads Admin, or CSR whose user field 23 is
            ' "1"; both sides are always evaluated.
            If RoleIsAdmin() Or RoleIsCSR() And MyUser(23) = "1" Then
                btnQuote.Enabled = True
                btnProject.Visible = True
                ShowProjectDetail()
            End If
        End If
    End Sub

    Private Sub loadDefaults()
        ckNORREVO.Checked = optNORREVO
        ' An index of -1 leaves the combo with no selection, so Display copies Nothing into the
        ' matching opt global until the user picks one.
        cmbColor.SelectedIndex = -1
        cmbGlass.SelectedIndex = -1
        cmbOptionGL.SelectedIndex = -1
        cmbOptionTop.SelectedIndex = -1
        cmbPanelInstallB.SelectedIndex = -1
        cmbPanelInstallW.SelectedIndex = -1
        cmbHingePivot.SelectedIndex = 0
        cmbTransom.SelectedIndex = 0
        cmbHandle.SelectedIndex = 0
        ckHandleLeft.Checked = False
        txtUH.Text = txtDH.Text
        lblLW.Text = "Plumb"
        lblRW.Text = "Plumb"
        ' These labels, and "Level" on the level labels, are the neutral values that the level
        ' logic compares against.
        lblPlumbDistL.Text = 0
        lblPlumbDistR.Text = 0
        lblLev.Text = "Level"
        lblLevT.Text = "Level"
    End Sub

    Private Sub frmPacific_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim a As MsgBoxResult
        ' When there are errors and the user answers Yes, the config closes without saving but
        ' still releases its claim and resets the shared state.
        If hasErrors(True) Then
            a = MsgBox("Close Without Saving", MsgBoxStyle.YesNo, "Pacific Series")
            If a = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        Else
            If logoutOnClose Then saveThis(False)
        End If
        If logoutOnClose Then dbConfigInactive(SerialNum)
        ' SerialNum 0 makes the next open take the new-config branch in Shown, and clearing
        ' frmLoaded stops Display from drawing.
        SerialNum = 0
        HeavyReset()
        NS_Parts = Nothing
        custPrice = Nothing

        frmLoaded = False
        Loading = False
    End Sub

    Private Function newOrder(serial As String) As String()
        ' Status (2) starts at 1. Fields that are later compared with "" start empty.
        Dim bs(86) As String

        bs(0) = serial
        bs(4) = tCust1.Text
        bs(3) = tLoc.Text
        ' Stored as the string "1"; comparisons such as MyOrder(2) = 1 convert it back to a
        ' number.
        bs(2) = 1
        bs(5) = ""
        bs(6) = ""
        bs(15) = ""
        bs(18) = ""
        Return bs
    End Function

    Private Sub setForm_OK_toMaintain()
        btnSave.Enabled = OK_toMaintain
        pnlSizes.Enabled = OK_toMaintain
        pnlOptions.Enabled = OK_toMaintain
        mnuDefaults.Enabled = OK_toMaintain
        mnuOptions.Enabled = OK_toMaintain
        mnuSettings.Enabled = OK_toMaintain
        mnuDeductions.Enabled = OK_toMaintain
        btnMailQuote.Enabled = OK_toMaintain
        btnDefault.Enabled = OK_toMaintain
        btnQuote.Enabled = OK_toMaintain
        ' Even when editing is locked, the quote button stays on while no quote is attached to
        ' this serial.
        If btnQuote.Enabled = False And quoteAttached(SerialNum) = False Then
            btnQuote.Enabled = True
        End If
    End Sub

    Private Sub StatusOK_toMaintain()
        ssStatus.Text = Status_toString(MyOrder(2), MyOrder(68))
        ' Production never maintains a configuration.
        If RoleIsProduction() Then
            OK_toMaintain = False
            btnNew.Enabled = OK_toMaintain
            mnuToDirect.Visible = False
        Else
            ' Status 1 can always be maintained; status 8 needs an admin; anything else locks the
            ' form.
            If MyOrder(2) = 1 OrElse allowChangeAfterOrder() Then
                OK_toMaintain = True
            ElseIf MyOrder(2) = 8 And RoleIsAdmin() Then
                OK_toMaintain = True
            Else
                OK_toMaintain = False
                MsgBox("This configuration is not in a status that can be maintained" & vbCrLf &
                    "However, you may create a new configuration from this instance", vbInformation)
                ' Only for ordered configs may an admin, or a CSR whose user field 21 is "1", see
                ' the revise-date button (And binds before Or).
                If MyOrder(2) = 4 Then ' Ordered
                    If RoleIsAdmin() Or RoleIsCSR() And MyUser(21) = "1" Then
                        btnReviseDate.Visible = True
                    End If
                End If
            End If
        End If
        ' Applies the result to the controls straight away; Shown calls setForm_OK_toMaintain
        ' again later.
        setForm_OK_toMaintain()
    End Sub

    Private Function StatusOK_toSubmit() As Boolean
        ssStatus.Text = Status_toString(MyOrder(2), MyOrder(68))
        ' In-house users follow OK_toSubmit, with an admin override at status 8; other users may
        ' submit only quotes (1 or 10), and only if their role allows it.
        If inhouse Then
            If OK_toSubmit() Then
                StatusOK_toSubmit = True
            ElseIf MyOrder(2) = 8 And RoleIsAdmin() Then
                StatusOK_toSubmit = True
            Else : StatusOK_toSubmit = False
            End If
        Else
            If MyOrder(2) = 1 Or MyOrder(2) = 10 Then '1 = Quote; 10 = quoteFile
                StatusOK_toSubmit = True
                If RoleIsCustomerCanSubmit() = False Then StatusOK_toSubmit = False
            Else : StatusOK_toSubmit = False
            End If
        End If
        ' These customer checks override every branch above; for example, an external user with
        ' status 10 but customer "10" gets False.
        If tCust1.Text = "" Or tCust1.Text = "1" Or tCust1.Text = "3" Then StatusOK_toSubmit = False
        If tCust1.Text = "10" Then StatusOK_toSubmit = False
    End Function

    ''' <summary>
    ''' Shows one label per side panel (up to three a side); the wall and plumb distance labels
    ''' move down one slot per panel.
    ''' </summary>
    Private Sub ActivePanelDisplay()
        Dim ll() As Label = {lblL1, lblL2, lblL3}
        Dim rl() As Label = {lblR1, lblR2, lblR3}
        Dim lp As Integer
        Dim rp As Integer
        ' This counts every filled slot in the array, but the labels below read slots 0 to
        ' count-1, so filled panels must sit at the front; mnuDelete keeps it that way by clearing
        ' to the end.
        For i = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then lp += 1
        Next
        For i = 0 To UBound(RightPanel)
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
        ' Each visible panel label takes 28 pixels; with two left panels, lblLW goes 56 and
        ' lblPlumbDistL 84 below lblL1.
        lblLW.Top = lblL1.Top + lp * 28
        lblPlumbDistL.Top = lblLW.Top + 28
        lblRW.Top = lblR1.Top + rp * 28
        lblPlumbDistR.Top = lblRW.Top + 28
    End Sub

    Private Sub labels_MouseHover(sender As Object, e As EventArgs) Handles lblLev.MouseEnter, lblLevT.MouseEnter,
        lblL1.MouseEnter, lblL2.MouseEnter, lblL3.MouseEnter, lblR1.MouseEnter, lblR2.MouseEnter, lblR3.MouseEnter
        ' Builds a new font from the current one, so the hover style does not depend on how the
        ' font was set.
        sender.Font = New Font(CType(sender, Label).Font, FontStyle.Underline Or FontStyle.Bold)
    End Sub

    Private Sub labels_MouseLeave(sender As Object, e As EventArgs) Handles lblLev.MouseLeave, lblLevT.MouseLeave,
        lblL1.MouseLeave, lblL2.MouseLeave, lblL3.MouseLeave, lblR1.MouseLeave, lblR2.MouseLeave, lblR3.MouseLeave
        sender.Font = New Font(CType(sender, Label).Font, FontStyle.Regular)
    End Sub

    Private Sub labels_MouseDown(sender As Object, e As MouseEventArgs) Handles lblL1.MouseDown, lblL2.MouseDown, lblL3.MouseDown,
        lblR1.MouseDown, lblR2.MouseDown, lblR3.MouseDown
        If e.Button = MouseButtons.Right Then
            ' Remembered so the popup's Delete and Add Hardware items know which panel label was
            ' clicked.
            PanelDelete = sender
            Popup.Show(sender, e.Location)

        ElseIf e.Button = MouseButtons.Left Then
            ' Tag "L2" is LeftPanel(1).
            Dim GL As String = _Left(sender.Tag, 1)
            Dim P As Integer = dbl(_Right(sender.Tag, 1)) - 1
            ' With a one-letter side code and one-digit slot, "R3" becomes RightPanel(2); this
            ' works only for tags of two characters.
            Dim loc As iLoc = IIf(GL = "L", iLoc.iLeft, iLoc.iRight)

            frmAddPanel.thisPanel = IIf(GL = "L", LeftPanel(P), RightPanel(P))
            frmAddPanel.thisLocation = loc
            frmAddPanel.thisIndex = P
            ' The dialog gets the side's glass option plus the current door, unit and level values
            ' so it can size the panel against them.
            frmAddPanel.thisThick = readCmbOptionGL(loc)
            frmAddPanel.thisTotal = txtTotal.Text
            frmAddPanel.thisDoorW = txtDW.Text
            frmAddPanel.thisDoorH = txtDH.Text
            frmAddPanel.thisUnitH = txtUH.Text
            frmAddPanel.thisLevB = lblLev.Text
            frmAddPanel.thisLevT = lblLevT.Text
            frmAddPanel.editMode = True
            frmAddPanel.ShowDialog()
            ' The panel is replaced only when the dialog saved.
            If frmAddPanel.saved Then
                If GL = "L" Then LeftPanel(P) = frmAddPanel.thisPanel
                If GL = "R" Then RightPanel(P) = frmAddPanel.thisPanel
            End If
            ' Disposing the default instance means the next use of frmAddPanel gets a fresh form
            ' with no state left from this edit.
            frmAddPanel.Dispose()
            Display()
        End If
    End Sub

    Private Sub mnuDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click
        If MsgBox("Are you sure you want to delete " & PanelDelete.Text & "?" & vbCrLf &
                  "This will delete this and any panels after this one!", vbYesNo) = MsgBoxResult.Yes Then
            ' Uses the label from the last right-click, since this menu opens only from that
            ' popup.
            Dim GL As String = _Left(PanelDelete.Tag, 1)
            Dim P As Integer = dbl(_Right(PanelDelete.Tag, 1)) - 1

            ' Clears from P to the end so no gap is left after the deleted panel.
            If GL = "L" Then
                For i = P To UBound(LeftPanel)
                    LeftPanel(i) = Nothing
                Next
            End If
            If GL = "R" Then
                For i = P To UBound(RightPanel)
                    RightPanel(i) = Nothing
                Next
            End If
        End If
        ' Display runs even when the user answers No; it then just redraws the same state.
        Display()
    End Sub

    Private Sub mnuAddHardware_Click(sender As Object, e As EventArgs) Handles mnuAddHardware.Click
        Dim GL As String = _Left(PanelDelete.Tag, 1)
        Dim P As Integer = dbl(_Right(PanelDelete.Tag, 1)) - 1

        If GL = "L" Then
            ' The previous panel goes in too because the hardware dialog may change it; both are
            ' written back only when the dialog saved.
            frmHardware.thisPanel = LeftPanel(P)
            frmHardware.thisLocation = iLoc.iLeft
            If P > 0 Then frmHardware.prevPanel = LeftPanel(P - 1)
        End If
        If GL = "R" Then
            frmHardware.thisPanel = RightPanel(P)
            frmHardware.thisLocation = iLoc.iRight
            If P > 0 Then frmHardware.prevPanel = RightPanel(P - 1)
        End If
        frmHardware.thisIndex = P
        frmHardware.ShowDialog()
        If frmHardware.saved Then
            If GL = "L" Then
                LeftPanel(P) = frmHardware.thisPanel
                If P > 0 Then LeftPanel(P - 1) = frmHardware.prevPanel
            End If
            If GL = "R" Then
                RightPanel(P) = frmHardware.thisPanel
                If P > 0 Then RightPanel(P - 1) = frmHardware.prevPanel
            End If
        End If
        frmHardware.Dispose()
        Display()
    End Sub

    Private Sub btnHingeSelection_Click(sender As Object, e As EventArgs) Handles btnHingeSelection.Click
        hingeSelectionAlt = False
        ' Cleared first so the Tag check below sees "True" only if the dialog set it during this
        ' opening.
        btnHingeSelection.Tag = ""
        frmHingeSelection.ShowDialog()
        frmHingeSelection.Dispose()
        ' A saved choice goes into the hinge controls, which the recalculation reads.
        If btnHingeSelection.Tag = "True" Then
            ' Reads the global hinge choices that the dialog left in DrType, HngType, HngAdj,
            ' HngModel, HngFace and HngBack.
            Dim pivot = DrType <> DrTypes.Hinge, std = HngType = HingeTypes.DeluxeHinge, adj = HngAdj
            Dim model As String = HngModel.ToString & IIf(HngFace = HingeFaces.Beveled, " / Beveled", " / Square")
            ' Full_P stands for Full Plate and H Back alike; the model's list holds one of them.
            Dim back As String = "Full Plate"
            If HngBack = HingeBacks.ShortP Then back = "Short Plate"
            If HngBack = HingeBacks.Offset Then back = "Offset Plate"
            If HngBack = HingeBacks.JambMt Then back = "Jamb Mount"
            cmbHingePivot.Text = IIf(pivot, "Pivot", "Hinge")
            ' The flag stays True while the hinge combos are set one after another; the model is
            ' set only after loadHardwareOptions and the back plate only after
            ' LoadBackPlateOptions.
            loadingDefaultHinge = True
            cmbStdHeavy.Text = IIf(std, "Standard", "Heavy Duty")
            loadHardwareOptions()
            cmbHngPivModel.Text = model
            LoadBackPlateOptions()
            ' For example, a Full_P back whose list has no "Full Plate" is set to "H Back".
            If Not cmbBackPlate.Items.Contains(back) Then back = "H Back"
            cmbBackPlate.Text = back
            ckAdj.Checked = adj
            loadingDefaultHinge = False
        End If
        Display()
    End Sub

#Region "Level Change"

    Private Sub Level_Change(sender As Object, e As EventArgs) Handles lblLev.Click, lblLevT.Click

        ' Switching between the bottom and top level labels forgets the earlier left/right answer,
        ' so it is asked again for the new label.
        If bi <> sender.name Then
            bj = ""
            bi = sender.name
        End If

        Dim strP As String
        Dim strH As String

        Dim f As Single

        If sender.name = "lblLev" Then f = levVal(lblLev.Text)
        ' The top level is negated, so the top and bottom labels both give a value on the same
        ' height scale.
        If sender.name = "lblLevT" Then f = -levVal(lblLevT.Text)

        'get the level tags from the clicked level.tag
        strP = _Left(sender.Tag, 1)
        ' The tag's first character is passed as LR and its last as HV to frmOutage.
        strH = _Right(sender.Tag, 1)

        'load the current level for the user
        'pass back user inputs
        With frmOutage
            .HV = strH
            .LR = strP
            .val = sender.text
            .ShowDialog()
            ' The edited text is written back to the label itself, and the height change is read
            ' from it below.
            sender.text = .val
            .Dispose()
        End With


        Dim ptHt As Single

        If sender.name = "lblLev" Then ptHt = levVal(lblLev.Text)
        If sender.name = "lblLevT" Then ptHt = -levVal(lblLevT.Text)

        ' Nothing is moved when the value did not change, for example when the dialog was
        ' cancelled or returned the same text.
        If ptHt <> f Then

            ' The change is applied as a difference: going from 0.25 to 0.5 gives 0.25, which
            ' raises every right panel by 0.25 on "Yes", or lowers the door, unit and left panels
            ' by 0.25 on "No".
            If bj = "Yes" Then
                'if does level above door apply to panels above the door
                fixPanelHeight_RightOfDoor(ptHt - f)
            ElseIf bj = "No" Then
                'if does level above door apply to panels above the door
                fixPanelHeight_LeftOfDoor(ptHt - f)
            Else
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
            ' Back at neutral, the next change asks the left/right question again.
            If lblLev.Text = "Level" Then bj = ""
        End If
        If sender.name = "lblLevT" Then
            If lblLevT.Text = "Level" Then bj = ""
        End If

        Call Display()


    End Sub
    Private Sub fixPanelHeight_RightOfDoor(ByVal htDif As Single)
        ' Only filled right slots change; pHeight, pHeight2 and uHeight all move together so each
        ' panel keeps its shape.
        If htDif = 0 Then Exit Sub
        Dim x As Integer
        For x = 0 To UBound(RightPanel)
            If RightPanel(x) Is Nothing = False Then
                RightPanel(x).pHeight += htDif
                RightPanel(x).pHeight2 += htDif
                RightPanel(x).uHeight += htDif
            End If
        Next
    End Sub
    Private Sub fixPanelHeight_LeftOfDoor(ByVal htDif As Single)
        ' The text boxes are changed through late-bound string-to-number conversion, so they must
        ' hold numbers when this runs.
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
