' Edits one shower configuration (an order) kept in shared state such as MyOrder, the panel arrays
' and the option variables. Load reads parts and customer prices and applies defaults. Shown then
' sets frmLoaded and either opens the saved configuration for SerialNum or takes a new serial, and
' applies the role and status rules that lock or unlock controls. Display is the common refresh:
' it copies control choices into the shared option variables, then redraws labels, panel names and
' the 3D image. The plumb and level dialogs change panel heights before calling Display.
' FormClosing saves, marks the configuration inactive and clears the shared state.
Partial Public Class frmEuroBypass
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set to False only when Shown closes the form because someone else is in the configuration;
    ''' closing then skips both saveThis and dbConfigInactive.
    ''' </summary>
    Dim logoutOnClose As Boolean = True

    Friend WithEvents Label17 As Label
    Friend WithEvents lblQty As Label
    Friend WithEvents btnProject As Button
    Friend WithEvents ckBulb As CheckBox
    Friend WithEvents btnTransaction As Button
    Friend WithEvents ckSweep As CheckBox
    Friend WithEvents lblConvert As Label
    Friend WithEvents Status1 As StatusStrip
    Friend WithEvents ssSerial As ToolStripStatusLabel
    Friend WithEvents ssStatus As ToolStripStatusLabel
    Friend WithEvents ssName As ToolStripStatusLabel
    Friend WithEvents ssRole As ToolStripStatusLabel
    Friend WithEvents ssEmail As ToolStripStatusLabel
    Friend WithEvents ssLocation As ToolStripStatusLabel
    ''' <summary>
    ''' Swapped in on hover so the clickable plumb and level labels show bold and underlined; both
    ''' fonts are built once per form instance.
    ''' </summary>
    Private ReadOnly hintFontOn As Font = New System.Drawing.Font("Microsoft Sans Serif", 8, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
    Private ReadOnly hintFontOff As Font = New System.Drawing.Font("Microsoft Sans Serif", 8, System.Drawing.FontStyle.Regular)

    ''' <summary>
    ''' Does nothing until Shown sets frmLoaded, and nothing while Loading is set, so Resize events
    ''' during layout are harmless. It copies the choices first so that liveFeedback,
    ''' ActivePanelDisplay and my3d run after the shared variables are current.
    ''' </summary>
    Public Sub Display()

        If frmLoaded And Not Loading Then

            ' For example, 1 gives "1 Unit", 3 gives "3 Units" and 0 gives "0 Unit".
            lblQty.Text = mPacific.UnitQty & " Unit" & IIf(mPacific.UnitQty > 1, "s", "")
            ' InStr returns 0 when "Shower Guard" is absent, so the box is enabled only for glass
            ' whose text lacks that phrase.
            ckNORREVO.Enabled = InStr(cmbGlass.Text, "Shower Guard") = 0
            ' NORREVO is cleared only when the order can be maintained, so a locked order keeps its
            ' saved NORREVO value even with Shower Guard glass.
            If OK_toMaintain And Not ckNORREVO.Enabled Then ckNORREVO.Checked = False

            ' The branch is the first two characters of tCust2.
            branch = _Left(tCust2.Text, 2)
            optHDColor = cmbColor.SelectedItem
            optGLColor = cmbGlass.SelectedItem

            euroDuoSweep = ckSweep.Checked
            euroBColorOpt = cmbColor.SelectedIndex
            euroBGlassOpt = cmbGlass.SelectedIndex
            euroBPOpt = cmbDoor.SelectedIndex

            ' The sweep box is shown only for the Duo door option, but euroDuoSweep was read above
            ' regardless, so a hidden box still passes on its checked state.
            ckSweep.Visible = euroBPOpt = euroBPOpts.Duo
            euroBTBL = cmbBarL.SelectedIndex
            euroBTBR = cmbBarR.SelectedIndex

            optHandleLocation = IIf(ckHandleLeft.Checked, m3dPanel.iLoc.iLeft, m3dPanel.iLoc.iRight)

            ' Slots 7/8 hold the creator and date, and 9/10 the last maintainer and date; each
            ' label is blanked when its name slot is Nothing.
            If Not IsNothing(MyOrder(7)) Then
                lblCrtdBy.Text = String.Format("Created By: {0} {1}", MyOrder(7), CDate_(MyOrder(8), dateFormat))
            Else
                lblCrtdBy.Text = ""
            End If

            If Not IsNothing(MyOrder(9)) Then
                lblLstMntnBy.Text = String.Format("Maintained By: {0} {1}", MyOrder(9), CDate_(MyOrder(10), dateFormat))
            Else
                lblLstMntnBy.Text = ""
            End If

            ' The ordered-by line depends on Ordered_Status rather than on slot 16 being filled.
            If Ordered_Status() Then
                lblOrdBy.Text = String.Format("Ordered By: {0} {1}", MyOrder(16), CDate_(MyOrder(17), dateFormat))
            Else
                lblOrdBy.Text = ""
            End If

            ' In VB a Nothing string equals "", so an unset slot 74 also leaves the label blank.
            If MyOrder(74) <> "" Then
                lblConvert.Text = "Converted To: " & MyOrder(74)
            Else
                lblConvert.Text = ""
            End If

            liveFeedback()
            ActivePanelDisplay()
            my3d()
            ' PB1 takes Camera.Bmp only after my3d has run in this pass.
            PB1.Image = Camera.Bmp
        End If
    End Sub
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then

            ' Moves to the next tab stop, including nested controls, without wrapping, so Enter
            ' behaves like Tab.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            ' handle event 
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub frmEuroBypass_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Display's frmLoaded guard makes this a no-op until the form has been shown.
        Display()
    End Sub

    Private Sub frmEuroBypass_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then

            Me.BackColor = DevColor
        End If

        ' Loaded into shared variables here; FormClosing sets them back to Nothing.
        NS_Parts = dbNS_Parts()
        custPrice = dbCustPrice()



        ' Runs before Shown, so an existing configuration opened in Shown overwrites these
        ' defaults.
        loadDefaults()
    End Sub
    Private Sub frmEuroBypass_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Set first so the Display calls below are not skipped.
        frmLoaded = True
        ssName.Text = MyUser(3)                                         'name
        ssRole.Text = Role_toString(MyUser(4))                          'role
        ssEmail.Text = MyUser(6)                                        'email
        ssLocation.Text = MyUser(5)                                     'location

        If SerialNum > 0 Then
            ssSerial.Text = SerialNum
            Dim filePath As String = tmpPath & SerialNum.ToString & ".xml"

            MyOrder = dbConfig(SerialNum)
            ' When slot 80 names a user and the status is 2, the message box offers only OK, so
            ' the form closes without saving or marking the configuration inactive.
            If MyOrder(80) <> "" And MyOrder(2) = 2 Then 'being maintained and open
                Dim msg As String = String.Format("{0} is in this configuration{1}{2}OK - Close this config", MyOrder(80), vbCrLf, vbCrLf)
                If MsgBox(msg) = MsgBoxResult.Ok Then
                    logoutOnClose = False
                    Me.Close()
                    Exit Sub
                End If
            End If
            ' Runs only after the in-use check has passed.
            Call dbConfigActive(SerialNum)                          're-activate the config

            customer = dbCustomer(MyOrder(4))

            ' For serial 1234 the file read is tmpPath & "1234.xml"; oldHeight is captured after
            ' it has filled txtDH.
            EuroBypassConfigOpen(filePath)

            oldHeight = txtDH.Text
            tCust1.Text = MyOrder(4)
            tLoc.Text = MyOrder(3)
            tPO.Text = MyOrder(5)
            tBuilder.Text = MyOrder(6)
            Display()
            StatusOK_toMaintain()
            If MyOrder(18) <> "" Then MsgBox(MyOrder(18), MsgBoxStyle.Information, "ATTENTION: Order Notes")
        Else 'new order
            ' newOrder reads SerialNum after dbNextSerial has advanced it.
            Call dbNextSerial()
            MyOrder = newOrder(SerialNum)
            ssSerial.Text = CStr(SerialNum)
            ssSerial.Tag = "new"

            ' A new order can always be edited.
            OK_toMaintain = True

        End If

        ' Customer users are tied to their own customer and location from MyUser(7) and MyUser(5),
        ' and the in-house controls are hidden.
        If Not inhouse Then 'customer access only

            ckFabDoor.Visible = False
            mnuToDirect.Visible = False
            mnuCustomer.Visible = False
            btnLabel.Visible = False
            tCust1.Text = MyUser(7)
            tCust1.Enabled = False
            tLoc.Text = MyUser(5)
            tLoc.Enabled = False
            If tCust1.Text <> "" Then customer = dbCustomer(tCust1.Text)
            lblMultiplier.Visible = RoleIsCustomer()
            txtMultiplier.Visible = RoleIsCustomer()

            ' For net-priced customers a multiplier of "1" is shown blank.
            If RoleIsCustomerNet() And txtMultiplier.Text = "1" Then txtMultiplier.Text = ""

        Else
            ' In-house users are asked for a customer and the NORREVO choice only when no customer
            ' is set yet.
            If tCust1.Text = "" Then
                selectCustomer()
                ' The NORREVO choice is copied into the modal dialog and back out, then the dialog is
                ' disposed.
                frmNORREVO.ckNORREVO.Checked = ckNORREVO.Checked
                frmNORREVO.ShowDialog()
                ckNORREVO.Checked = frmNORREVO.ckNORREVO.Checked
                frmNORREVO.Dispose()
            Else
                customer = dbCustomer(tCust1.Text)
            End If
        End If

        ' Runs after every branch above, so prices follow whichever customer record was loaded
        ' last.
        AdjustCustomerPricesToList(customer(10))

        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"

        ' Written back after the role rules above, which may have replaced the customer and
        ' location.
        MyOrder(4) = tCust1.Text
        MyOrder(3) = tLoc.Text

        mnuDefaults.Visible = ProgrammerMe()

        ' Computed before the project check, which can still disable it.
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        Display()
        Project = dbProject(SerialNum)
        ' A configuration linked to a project cannot be submitted or sent direct. Admins, and CSRs
        ' with MyUser(23) = "1", get the quote button and project details.
        If Project(0) <> "" Then
            mnuSubmit.Enabled = False
            mnuToDirect.Enabled = False
            If RoleIsAdmin() Or (RoleIsCSR() And MyUser(23) = "1") Then
                btnQuote.Enabled = True
                btnProject.Visible = True
                ShowProjectDetail()
            End If

        End If
    End Sub
    Private Sub loadDefaults()
        ckNORREVO.Checked = optNORREVO
        cmbBarL.SelectedIndex = euroBTBL
        cmbBarR.SelectedIndex = euroBTBR
        txtTotal.Text = "0"

        ckHandleLeft.Checked = False

        lblLW.Text = "Plumb"
        lblRW.Text = "Plumb"
    End Sub
    Private Sub frmEuroBypass_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing


        ' If there are errors, answering No cancels the close, while Yes closes without saving but
        ' still runs the cleanup below.
        If hasErrors(False) Then
            If MsgBox("Close Without Saving", MsgBoxStyle.YesNo, "EuroBypass") = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub

            End If

        Else
            If logoutOnClose Then Call saveThis(False)

        End If


        ' Skipped along with the save when Shown closed the form for another user's session.
        If logoutOnClose Then Call dbConfigInactive(SerialNum)

        SerialNum = Nothing

        ' Clears the shared state so the next form opens clean; resetting frmLoaded stops any late
        ' Display call.
        Call euroBypassReset()
        NS_Parts = Nothing
        GridPrices = Nothing
        hinges = Nothing
        custPrice = Nothing
        frmLoaded = False
        Loading = False

    End Sub
    ''' <summary>
    ''' Builds 87 slots (0 to 86) with status slot 2 = 1, the status StatusOK_toMaintain treats as
    ''' editable. Slots 5, 6, 15 and 18 are set to "" and the rest stay Nothing.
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
    ''' Enables the editing controls from OK_toMaintain, and the fab-door box from OK_toSubmit.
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
        ' A locked order still keeps the quote button when no quote is attached yet.
        If Not btnQuote.Enabled And Not quoteAttached(SerialNum) Then btnQuote.Enabled = True
    End Sub
    ''' <summary>
    ''' Production roles are always locked. Otherwise status 1 or allowChangeAfterOrder unlocks
    ''' editing, and status 8 unlocks it for admins. Any other status is locked with a message.
    ''' </summary>
    Private Sub StatusOK_toMaintain()

        ssStatus.Text = Status_toString(MyOrder(2), MyOrder(68))

        If RoleIsProduction() Then
            OK_toMaintain = False
            btnNew.Enabled = False
            mnuNew.Visible = False
            mnuToDirect.Visible = False
        Else


            If MyOrder(2) = 1 OrElse allowChangeAfterOrder() Then
                OK_toMaintain = True
            ElseIf MyOrder(2) = 8 And RoleIsAdmin() Then
                OK_toMaintain = True
            Else
                OK_toMaintain = False
                MsgBox("This configuration is not in a status that can be maintained" & vbCrLf & "However, you may create a new configuration from this instance", MsgBoxStyle.Information)

                ' On a locked status-4 order, admins and CSRs with MyUser(21) = "1" get the
                ' revise-date button.
                If MyOrder(2) = 4 Then 'ready to order
                    If RoleIsAdmin() Or (RoleIsCSR() And MyUser(21) = "1") Then
                        btnReviseDate.Visible = True
                    End If
                End If
            End If

        End If
        ' Always reapplies the control states, whichever branch ran.
        setForm_OK_toMaintain()
    End Sub
    ''' <summary>
    ''' In-house users may submit when OK_toSubmit allows it, or admins at status 8. Customers may
    ''' submit at status 1 or 10 if their role permits.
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
        Else 'customer

            If MyOrder(2) = 1 Or MyOrder(2) = 10 Then
                StatusOK_toSubmit = True
                If Not RoleIsCustomerCanSubmit() Then StatusOK_toSubmit = False
            Else
                StatusOK_toSubmit = False
            End If
        End If

        ' The customer gate overrides the status result: blank, "1", "3" and "10" always give
        ' False. For example, "25" keeps the status result and "10" returns False.
        If tCust1.Text <> "" AndAlso tCust1.Text <> "1" AndAlso tCust1.Text <> "3" Then
            If tCust1.Text = "10" Then StatusOK_toSubmit = False
        Else
            StatusOK_toSubmit = False
        End If
    End Function
    ''' <summary>
    ''' Hides all six name labels and resets each plumb label to the first slot, then counts the
    ''' filled entries in each panel array.
    ''' </summary>
    Private Sub ActivePanelDisplay()

        lblL1.Visible = False
        lblL2.Visible = False
        lblL3.Visible = False
        lblPlumbDistL.Visible = False
        lblR1.Visible = False
        lblR2.Visible = False
        lblR3.Visible = False
        lblPlumbDistR.Visible = False


        lblLW.Location = lblL1.Location
        lblRW.Location = lblR1.Location

        Dim left As Integer
        Dim right As Integer
        For i = 0 To UBound(LeftPanel)
            If Not LeftPanel(i) Is Nothing Then left = left + 1
            If Not RightPanel(i) Is Nothing Then right = right + 1
        Next

        ' Each filled panel shows its name and pushes the plumb label one slot further. With two
        ' left panels, L1 and L2 show and lblLW moves to lblL3's position. Only the first three
        ' names per side are shown.
        If left > 0 Then
            lblLW.Location = lblL2.Location
            lblL1.Visible = True
            lblL1.Text = LeftPanel(0).pName
        End If
        If left > 1 Then
            lblLW.Location = lblL3.Location
            lblL2.Visible = True
            lblL2.Text = LeftPanel(1).pName
        End If
        If left > 2 Then
            lblLW.Location = lblPlumbDistL.Location
            lblL3.Visible = True
            lblL3.Text = LeftPanel(2).pName
        End If

        If right > 0 Then
            lblRW.Location = lblR2.Location
            lblR1.Visible = True
            lblR1.Text = RightPanel(0).pName
        End If
        If right > 1 Then
            lblRW.Location = lblR3.Location
            lblR2.Visible = True
            lblR2.Text = RightPanel(1).pName
        End If
        If right > 2 Then
            lblRW.Location = lblPlumbDistR.Location
            lblR3.Visible = True
            lblR3.Text = RightPanel(2).pName
        End If

    End Sub
    Private Sub NORREVO_HelpIcon_DoubleClick(sender As Object, e As EventArgs) Handles NORREVO_HelpIcon.DoubleClick
        ' Both help icons open an image under url through openLink.
        Dim filePath As String = url & "Documents/NORREVO_Info.png"
        Call openLink(filePath)
    End Sub
    Private Sub Door_HelpIcon_DoubleClick(sender As Object, e As EventArgs) Handles DoorHelpIcon.DoubleClick
        Dim filePath As String = url & "Documents/Door_Opening.png"
        Call openLink(filePath)
    End Sub
    Private Sub labels_MouseHover(sender As Object, e As EventArgs) Handles lblRW.MouseEnter, lblLW.MouseEnter, lblR3.MouseEnter, lblR2.MouseEnter, lblR1.MouseEnter, lblL3.MouseEnter, lblL2.MouseEnter, lblL1.MouseEnter, lblLev.MouseEnter
        ' sender is late-bound, so any label wired to these handlers works.
        sender.Font = hintFontOn
    End Sub

    Private Sub labels_MouseLeave(sender As Object, e As EventArgs) Handles lblRW.MouseLeave, lblLW.MouseLeave, lblR3.MouseLeave, lblR2.MouseLeave, lblR1.MouseLeave, lblL3.MouseLeave, lblL2.MouseLeave, lblL1.MouseLeave, lblLev.MouseLeave
        sender.Font = hintFontOff
    End Sub
    Private Sub Plumb_MouseDown(sender As Object, e As MouseEventArgs) Handles lblRW.MouseDown, lblLW.MouseDown
        Dim gd As String
        ' The label's Tag encodes the side in its first character and the orientation in its last,
        ' so Tag "AB" gives LR "A" and HV "B".
        gd = _Left(sender.Tag, 1)
        Dim hv As String
        hv = _Right(sender.Tag, 1)
        frmOutage.HV = hv
        frmOutage.LR = gd

        frmOutage.val = sender.text
        ' The dialog edits val modally; the value is read back before Dispose and then shown
        ' through Display.
        frmOutage.ShowDialog()
        sender.text = frmOutage.val
        frmOutage.Dispose()

        Call Display()
    End Sub
    Private Sub Level_Change(sender As Object, e As EventArgs) Handles lblLev.Click

        ' The level is compared before and after the dialog, and only a change moves the panels.
        Dim wasValue As Single = levVal(lblLev.Text)

        Dim gd As String, hv As String
        gd = _Left(sender.Tag, 1)
        hv = _Right(sender.Tag, 1)

        frmOutage.HV = hv
        frmOutage.LR = gd
        frmOutage.val = sender.text
        frmOutage.ShowDialog()
        sender.text = frmOutage.val
        frmOutage.Dispose()

        Dim nowValue As Single = levVal(lblLev.Text)
        If wasValue <> nowValue Then
            ' al records which edge the door height refers to. "Yes" raises the right panels and
            ' "No" lowers the left side, and a blank al asks the user and remembers the answer.
            ' For example, a change from 0 to 0.5 with al = "Yes" adds 0.5 to each right panel.
            If al = "Yes" Then
                Call fixPanelHeight_RightOfDoor(nowValue - wasValue)
            ElseIf al = "No" Then
                Call fixPanelHeight_LeftOfDoor(nowValue - wasValue)
            Else 'YES inside - so going Right definition of door height

                If MsgBox("Does Door Height of " & txtDH.Text & " Apply to the Left edge of the door?" & vbCrLf & "YES - " & txtDH.Text & " is the Left Side" & vbCrLf & "NO - " & txtDH.Text & " is the Right Side", MsgBoxStyle.YesNo, "Out of Level Reference") = MsgBoxResult.Yes Then

                    Call fixPanelHeight_RightOfDoor(nowValue - wasValue)
                    al = "Yes"
                Else
                    Call fixPanelHeight_LeftOfDoor(nowValue - wasValue)
                    al = "No"
                End If
            End If
        End If

        ' Returning to "Level" clears al, so the next change asks again.
        If lblLev.Text = "Level" Then al = ""

        Call Display()
    End Sub
    ''' <summary>
    ''' Adds the difference to all three heights of each filled right panel; a zero difference
    ''' changes nothing.
    ''' </summary>
    Private Sub fixPanelHeight_RightOfDoor(htDif As Single)
        If htDif = 0 Then Exit Sub
        For i = 0 To UBound(RightPanel)
            If Not RightPanel(i) Is Nothing Then
                RightPanel(i).pHeight += htDif
                RightPanel(i).pHeight2 += htDif
                RightPanel(i).uHeight += htDif
            End If
        Next

    End Sub
    Private Sub fixPanelHeight_LeftOfDoor(htDif As Single)
        ' VB's implicit conversion does string arithmetic here: "80" less 0.5 becomes "79.5". The
        ' door height moves before the zero check, and subtracting 0 leaves it unchanged.
        txtDH.Text -= htDif
        If htDif = 0 Then Exit Sub
        For i = 0 To UBound(LeftPanel)
            If Not LeftPanel(i) Is Nothing Then
                LeftPanel(i).pHeight -= htDif
                LeftPanel(i).pHeight2 -= htDif
                LeftPanel(i).uHeight -= htDif
            End If
        Next


    End Sub

End Class
