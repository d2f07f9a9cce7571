' Edits one configuration, driven by shared state such as SerialNum, MyOrder, LeftPanel,
' RightPanel and OK_toMaintain. Shown either loads a saved config by SerialNum, marking it active
' and loading its XML and customer, or builds a new order array; then role and status rules decide
' which controls are enabled. Display is the central refresh: it copies combo selections into
' shared option fields, fills audit labels from MyOrder, lays out the panel labels and redraws the
' 3D image. Panel and hardware edits go through dialog forms that take a LeftPanel or RightPanel
' entry and write it back only when the dialog reports saved. Closing saves or discards, releases
' the config and resets the shared state.
Partial Public Class frmNiagara
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtPE As QE_Creator.DimensionBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblConvert As System.Windows.Forms.Label
    Friend WithEvents Status1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ssSerial As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssRole As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssEmail As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssLocation As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Cleared only on the open path that finds MyOrder(80) filled on a status 2 config, so
    ''' FormClosing then skips both the save and dbConfigInactive for a config this form never
    ''' marked active.
    ''' </summary>
    Dim logoutOnClose As Boolean = True

    ''' <summary>
    ''' Does nothing until frmLoaded is set and Loading is clear, so Resize events raised while the
    ''' form is built or a config is loaded are ignored. The option fields are set before
    ''' liveFeedback, ActivePanelDisplay and my3d run, and PB1 takes the camera bitmap only after
    ''' my3d has rebuilt the model.
    ''' </summary>
    Sub Display()
        If frmLoaded = True And Loading = False Then
            ' Example: UnitQty 1 gives "1 Unit" and UnitQty 3 gives "3 Units".
            lblQty.Text = UnitQty & " Unit" & IIf(UnitQty > 1, "s", "")

            ' Allow NORREVO for glass - Not showerguard
            ckNORREVO.Enabled = InStr(cmbGlass.Text, "Shower Guard") = 0
            ' NORREVO is unchecked only when the user may maintain, so a locked config keeps its saved
            ' value.
            If OK_toMaintain And ckNORREVO.Enabled = False Then
                ckNORREVO.Checked = False
            End If

            branch = _Left(tCust2.Text, 2)

            optHDColor = cmbColor.SelectedItem
            optGLColor = cmbGlass.SelectedItem
            optOptionGL = cmbOptionGL.SelectedItem
            optPanelInstallB = cmbPanelInstallB.SelectedItem
            optPanelInstallW = cmbPanelInstallW.SelectedItem
            ' The two-points option is offered only when both wall and bottom selections are left
            ' and the model has panels; hiding it also unchecks it, so a hidden option never stays
            ' selected.
            If atWall = iPlumbSelect.left AndAlso atBtm = iPlumbSelect.left AndAlso m3dPanel.hasPanels() Then
                ckTwoPoints.Visible = True
            Else
                ckTwoPoints.Visible = False
                ckTwoPoints.Checked = False
            End If

            ' A Nothing name in slots 7, 9 and so on blanks the matching label instead of showing
            ' an empty name with a date.
            If MyOrder(7) IsNot Nothing Then
                lblCrtdBy.Text = String.Format("Created By: {0} {1}", MyOrder(7), CDate_(MyOrder(8), dateFormat))
            Else
                lblCrtdBy.Text = ""
            End If
            If MyOrder(9) IsNot Nothing Then
                lblLstMntnBy.Text = String.Format("Maintained By: {0} {1}", MyOrder(9), CDate_(MyOrder(10), dateFormat))
            Else
                lblLstMntnBy.Text = ""
            End If
            ' The ordered line depends on Ordered_Status, not on MyOrder(16) being filled.
            If Ordered_Status() Then
                lblOrdBy.Text = String.Format("Ordered By: {0} {1}", MyOrder(16), CDate_(MyOrder(17), dateFormat))
            Else
                lblOrdBy.Text = ""
            End If
            ' With VB's = operator a Nothing entry equals "", so an order from newOrder, which
            ' leaves slot 74 unset, blanks this label.
            If MyOrder(74) <> "" Then
                lblConvert.Text = "Converted To: " & MyOrder(74)
            Else
                lblConvert.Text = ""
            End If


            liveFeedback()

            ActivePanelDisplay()

            my3d()
            PB1.Image = m3dPanel.Camera.Bmp
        End If
    End Sub
    ''' <summary>
    ''' Enter acts like Tab: focus moves forward through tab-stop controls, wrapping at the end, and
    ''' SuppressKeyPress keeps the key from reaching the focused control.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmNiagara_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Display()
    End Sub

    ''' <summary>
    ''' The parts and customer price tables are loaded once per opening and released in FormClosing;
    ''' loadDefaults blanks the option combos before Shown loads or creates the order.
    ''' </summary>
    Private Sub frmNiagara_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor

        NS_Parts = dbNS_Parts()
        custPrice = dbCustPrice()
        loadDefaults()
    End Sub
    Private Sub frmNiagara_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Set first so the Display calls below are not ignored.
        frmLoaded = True

        ssName.Text = MyUser(3)
        ssRole.Text = Role_toString(MyUser(4))
        ssEmail.Text = MyUser(6)
        ssLocation.Text = MyUser(5)

        ' A positive SerialNum opens an existing config; otherwise a new serial and order are
        ' made.
        If SerialNum > 0 Then
            ssSerial.Text = SerialNum
            ' Example: serial 1234 reads tmpPath & "1234.xml".
            Dim fn As String = tmpPath & SerialNum.ToString & ".xml"
            MyOrder = dbConfig(SerialNum)

            ' The default MsgBox offers only OK, so on this path the form closes with
            ' logoutOnClose cleared and Exit Sub skips the rest of Shown.
            If MyOrder(80) <> "" And CType(MyOrder(2), Double) = 2 Then
                Dim s As String = MyOrder(80) & " is in this configuration" & vbCrLf & vbCrLf &
                    "OK - Close this config"
                Dim z As MsgBoxResult
                z = MsgBox(s)
                If z = MsgBoxResult.Ok Then
                    logoutOnClose = False
                    Me.Close()
                    Exit Sub
                End If
            End If

            ' Marks the config in use; FormClosing undoes this with dbConfigInactive while
            ' logoutOnClose is still set.
            dbConfigActive(SerialNum)
            customer = dbCustomer(MyOrder(4))
            NiagaraConfigOpen(fn)
            ' The loaded panels are built into the model before the first Display reads it.
            my3d()

            tCust1.Text = MyOrder(4)
            tLoc.Text = MyOrder(3)
            tPO.Text = MyOrder(5)
            tBuilder.Text = MyOrder(6)
            Display()
            StatusOK_toMaintain()

            ' Order notes in MyOrder(18) appear once per opening, after the form is filled.
            If MyOrder(18) <> "" Then
                MsgBox(MyOrder(18), vbInformation, "ATTENTION: Order Notes")
            End If
        Else
            ' Must run before newOrder, which stamps SerialNum into slot 0.
            dbNextSerial()
            MyOrder = newOrder(SerialNum.ToString)
            ssSerial.Text = SerialNum
            ' The "new" tag is checked further down, so customer defaults load only for new
            ' configs of users who are not in-house.
            ssSerial.Tag = "new"

            OK_toMaintain = True

        End If

        If inhouse Then
            ' An in-house user opening a config with no customer must pick one, get that
            ' customer's defaults, then confirm NORREVO.
            If tCust1.Text = "" Then
                selectCustomer()
                loadCustomerPacificDefaults(tCust1.Text, btnDefault, True, False)

                frmNORREVO.ckNORREVO.Checked = ckNORREVO.Checked
                frmNORREVO.ShowDialog()
                ckNORREVO.Checked = frmNORREVO.ckNORREVO.Checked
                frmNORREVO.Dispose()
            Else
                customer = dbCustomer(tCust1.Text)
            End If
        Else
            ' For these users customer and location come from the user record and are locked;
            ' mnuToDirect shows only for customer numbers "3029", "2" and "3".
            mnuToDirect.Visible = False
            If MyUser(7) = "3029" Then mnuToDirect.Visible = True
            If MyUser(7) = "2" Then mnuToDirect.Visible = True
            If MyUser(7) = "3" Then mnuToDirect.Visible = True

            mnuCustomer.Visible = False

            btnLabel.Visible = False
            tCust1.Text = MyUser(7)
            tCust1.Enabled = False
            tLoc.Text = MyUser(5)
            tLoc.Enabled = False
            If tCust1.Text <> "" Then customer = dbCustomer(tCust1.Text)
            If ssSerial.Tag = "new" Then loadCustomerPacificDefaults(tCust1.Text, btnDefault, True, False)
            lblMultiplier.Visible = RoleIsCustomer()
            txtMultiplier.Visible = RoleIsCustomer()
            ' When RoleIsCustomerNet is true, a multiplier of exactly "1" is shown as an empty
            ' box.
            If RoleIsCustomerNet() And txtMultiplier.Text = "1" Then
                txtMultiplier.Text = ""
            End If
        End If

        ' Reads slot 10 of whichever customer record the branches above loaded.
        AdjustCustomerPricesToList(customer(10))

        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"

        ' Writes the final customer and location back into the order so a later save uses the
        ' values fixed above.
        MyOrder(4) = tCust1.Text
        MyOrder(3) = tLoc.Text
        mnuDefaults.Visible = ProgrammerMe()
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        Display()
        Project = dbProject(SerialNum)
        ' A config linked to a project cannot be submitted or moved to direct. And binds tighter
        ' than Or, so an admin gets the quote and project tools regardless of MyUser(23), while a
        ' CSR needs it to be "1".
        If Project(0) <> "" Then
            mnuSubmit.Enabled = False
            mnuToDirect.Enabled = False
            If RoleIsAdmin() Or RoleIsCSR() And MyUser(23) = "1" Then
                btnQuote.Enabled = True
                btnProject.Visible = True
                ShowProjectDetail()
            End If
        End If
    End Sub
    Private Sub loadDefaults()

        ckNORREVO.Checked = optNORREVO
        cmbColor.SelectedIndex = -1
        cmbGlass.SelectedIndex = -1
        cmbOptionGL.SelectedIndex = -1
        cmbPanelInstallB.SelectedIndex = -1
        cmbPanelInstallW.SelectedIndex = -1
        cmbHandle.SelectedIndex = 0
        ckHandleLeft.Checked = False
        txtUH.Text = txtDH.Text
        ' Example: HngFace 2 selects index 1, the second face entry.
        cmbFace.SelectedIndex = HngFace - 1
        lblLW.Text = "Plumb"
        lblRW.Text = "Plumb"
        lblLev.Text = "Level"
        dedTHI = "3/16"
    End Sub
    'form closing
    Private Sub frmNiagara_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim a As MsgBoxResult
        ' With errors the user may cancel closing or close without saving; without errors the
        ' config saves silently unless logoutOnClose was cleared.
        If hasErrors(False) Then
            a = MsgBox("Close Without Saving", MsgBoxStyle.YesNo, "Niagara Series")
            If a = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        Else
            If logoutOnClose Then saveThis(False)
        End If
        If logoutOnClose Then dbConfigInactive(SerialNum)
        ' Zero makes the next Shown start a new config unless a caller sets SerialNum first.
        SerialNum = 0
        NiagaraReset()
        NS_Parts = Nothing
        custPrice = Nothing

        ' Cleared last, so Display stays inert until the next Shown.
        frmLoaded = False
        Loading = False
    End Sub
    Private Function newOrder(serial As String) As String()
        ' Slots run 0 to 86; only 0, 2, 3, 4, 5, 6, 15 and 18 are set, status 1 is stored as the
        ' string "1", and every other slot stays Nothing.
        Dim bs(86) As String

        bs(0) = serial
        bs(4) = tCust1.Text
        bs(3) = tLoc.Text
        bs(2) = 1
        bs(5) = ""
        bs(6) = ""
        bs(15) = ""
        bs(18) = ""
        Return bs
    End Function
    ''' <summary>
    ''' Every edit control follows OK_toMaintain, except that the quote button is re-enabled when
    ''' maintenance is blocked and no quote is attached yet.
    ''' </summary>
    Private Sub setForm_OK_toMaintain()
        btnSave.Enabled = OK_toMaintain
        pnlSizes.Enabled = OK_toMaintain
        pnlOptions.Enabled = OK_toMaintain
        mnuCustomer.Enabled = OK_toMaintain
        mnuDefaults.Enabled = OK_toMaintain
        mnuOptions.Enabled = OK_toMaintain
        mnuSettings.Enabled = OK_toMaintain
        mnuDeductions.Enabled = OK_toMaintain
        btnMailQuote.Enabled = OK_toMaintain
        btnDefault.Enabled = OK_toMaintain
        btnQuote.Enabled = OK_toMaintain
        If btnQuote.Enabled = False And quoteAttached(SerialNum) = False Then
            btnQuote.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Production roles can never maintain. Others can when the status is Initiated or
    ''' allowChangeAfterOrder allows it, or as an admin on a price request; otherwise a message is
    ''' shown and, for ordered configs, admins or CSRs with MyUser(21) = "1" get btnReviseDate.
    ''' </summary>
    Private Overloads Sub StatusOK_toMaintain()

        ssStatus.Text = Status_toString(MyOrder(2), MyOrder(68))
        If RoleIsProduction() Then
            OK_toMaintain = False
            btnNew.Enabled = OK_toMaintain
            mnuNew.Visible = False
            mnuToDirect.Visible = False
        Else
            If MyOrder(2) = ConfigStatus.Initiated OrElse allowChangeAfterOrder() Then
                OK_toMaintain = True
            ElseIf MyOrder(2) = ConfigStatus.priceRequest And RoleIsAdmin() Then
                OK_toMaintain = True
            Else
                OK_toMaintain = False
                MsgBox("This configuration is not in a status that can be maintained" & vbCrLf &
                    "However, you may create a new configuration from this instance", vbInformation)
                If MyOrder(2) = ConfigStatus.ordered Then
                    If RoleIsAdmin() Or RoleIsCSR() And MyUser(21) = "1" Then
                        btnReviseDate.Visible = True
                    End If
                End If
            End If
        End If
        setForm_OK_toMaintain()
    End Sub
    ''' <summary>
    ''' Also refreshes ssStatus. In-house users follow OK_toSubmit, plus admins on price requests;
    ''' others may submit Initiated or Quoted configs only when RoleIsCustomerCanSubmit is true.
    ''' Customer numbers "", "1", "3" and "10" block submission for every user.
    ''' </summary>
    Private Overloads Function StatusOK_toSubmit() As Boolean

        ssStatus.Text = Status_toString(MyOrder(2), MyOrder(68))
        If inhouse Then
            If OK_toSubmit() Then
                StatusOK_toSubmit = True
            ElseIf MyOrder(2) = ConfigStatus.priceRequest And RoleIsAdmin() Then
                StatusOK_toSubmit = True
            Else : StatusOK_toSubmit = False
            End If
        Else
            If MyOrder(2) = ConfigStatus.Initiated Or MyOrder(2) = ConfigStatus.Quoted Then
                StatusOK_toSubmit = True
                If RoleIsCustomerCanSubmit() = False Then StatusOK_toSubmit = False
            Else : StatusOK_toSubmit = False
            End If
        End If
        If tCust1.Text = "" Or tCust1.Text = "1" Or tCust1.Text = "3" Then StatusOK_toSubmit = False
        If tCust1.Text = "10" Then StatusOK_toSubmit = False
    End Function
    ''' <summary>
    ''' Counts the filled LeftPanel and RightPanel entries, shows up to three name labels per side
    ''' and moves the wall label one slot past the last one shown. Example: two left panels show
    ''' lblL1 and lblL2 and put lblLW at lblL3's spot. The count assumes entries fill from index 0,
    ''' which mnuDelete keeps by clearing every later slot.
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
        Dim lp As Integer
        Dim rp As Integer
        For i = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then lp += 1
            If RightPanel(i) IsNot Nothing Then rp += 1
        Next
        If lp > 0 Then
            lblLW.Location = lblL2.Location
            lblL1.Visible = True
            lblL1.Text = LeftPanel(0).pName
        End If
        If lp > 1 Then
            lblLW.Location = lblL3.Location
            lblL2.Visible = True
            lblL2.Text = LeftPanel(1).pName
        End If
        If lp > 2 Then
            lblLW.Location = lblPlumbDistL.Location
            lblL3.Visible = True
            lblL3.Text = LeftPanel(2).pName
        End If

        If rp > 0 Then
            lblRW.Location = lblR2.Location
            lblR1.Visible = True
            lblR1.Text = RightPanel(0).pName
        End If
        If rp > 1 Then
            lblRW.Location = lblR3.Location
            lblR2.Visible = True
            lblR2.Text = RightPanel(1).pName
        End If
        If rp > 2 Then
            lblRW.Location = lblPlumbDistR.Location
            lblR3.Visible = True
            lblR3.Text = RightPanel(2).pName
        End If
    End Sub

    Private Sub NORREVO_HelpIcon_DoubleClick(sender As Object, e As EventArgs) Handles NORREVO_HelpIcon.DoubleClick
        Dim link As String = url & "Documents/NORREVO_Info.png"
        openLink(link)
    End Sub
    Private Sub Door_HelpIcon_DoubleClick(sender As Object, e As EventArgs) Handles DoorHelpIcon.DoubleClick
        Dim link As String = url & "Documents/Door_Opening.png"
        openLink(link)
    End Sub
    ''' <summary>
    ''' Held in fields so hovering reuses the same two fonts instead of making a new Font each time.
    ''' </summary>
    Private ReadOnly labelHoverFont As New Font("Microsoft Sans Serif", 8, FontStyle.Regular Or FontStyle.Underline Or FontStyle.Bold)
    Private ReadOnly labelLeaveFont As New Font("Microsoft Sans Serif", 8, FontStyle.Regular)

    Private Sub labels_MouseHover(sender As Object, e As EventArgs) Handles lblLev.MouseEnter
        ' sender is typed Object, so Font is set late-bound; only lblLev is wired to these two
        ' handlers.
        sender.Font = labelHoverFont
    End Sub

    Private Sub labels_MouseLeave(sender As Object, e As EventArgs) Handles lblLev.MouseLeave
        sender.Font = labelLeaveFont
    End Sub

    ''' <summary>
    ''' Each label's Tag holds its side letter and 1-based position, e.g. "L2" gives GL "L" and P 1.
    ''' A right click stores the label in PanelDelete for the popup menu; a left click opens the
    ''' panel editor on that entry.
    ''' </summary>
    Private Sub labels_MouseDown(sender As Object, e As MouseEventArgs) Handles lblR3.MouseDown, lblR2.MouseDown, lblR1.MouseDown, lblL3.MouseDown, lblL2.MouseDown, lblL1.MouseDown
        If e.Button = MouseButtons.Right Then
            PanelDelete = sender
            Popup.Show(sender, e.Location)

        ElseIf e.Button = MouseButtons.Left Then
            Dim GL As String
            GL = _Left(sender.Tag, 1)
            Dim P As Integer
            P = dbl(_Right(sender.Tag, 1)) - 1

            If GL = "L" Then
                frmNiagaraAddPanel.thisPanel = LeftPanel(P)
                frmNiagaraAddPanel.thisLocation = m3dPanel.iLoc.iLeft
            End If
            If GL = "R" Then
                frmNiagaraAddPanel.thisPanel = RightPanel(P)
                frmNiagaraAddPanel.thisLocation = m3dPanel.iLoc.iRight
            End If
            frmNiagaraAddPanel.thisThick = readCmbOptionGL()
            frmNiagaraAddPanel.thisIndex = P
            frmNiagaraAddPanel.thisDoorW = txtDW.Text
            frmNiagaraAddPanel.thisDoorH = txtDH.Text
            frmNiagaraAddPanel.thisUnitH = txtUH.Text
            frmNiagaraAddPanel.thisLevB = lblLev.Text
            frmNiagaraAddPanel.editMode = True
            frmNiagaraAddPanel.ShowDialog()
            ' The panel is replaced only when the dialog reports saved; Display runs either way.
            If frmNiagaraAddPanel.saved Then
                If GL = "L" Then LeftPanel(P) = frmNiagaraAddPanel.thisPanel
                If GL = "R" Then RightPanel(P) = frmNiagaraAddPanel.thisPanel
            End If
            ' Disposing the default instance means the next use gets a new form with its fields
            ' reset.
            frmNiagaraAddPanel.Dispose()
            Display()
        End If
    End Sub
    ''' <summary>
    ''' Clears the chosen slot and every later one on that side, so panels stay filled from index 0;
    ''' Display runs even when the user answers No.
    ''' </summary>
    Private Sub mnuDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click
        If MsgBox("Are you sure you want to delete " & PanelDelete.Text & "?" & vbCrLf &
                  "This will delete this and any panels after this one!", vbYesNo) = MsgBoxResult.Yes Then
            Dim GL As String
            GL = _Left(PanelDelete.Tag, 1)
            Dim P As Integer
            P = dbl(_Right(PanelDelete.Tag, 1)) - 1

            For i = P To UBound(LeftPanel)
                If GL = "L" Then LeftPanel(i) = Nothing
                If GL = "R" Then RightPanel(i) = Nothing
            Next
        End If
        Display()
    End Sub

    ''' <summary>
    ''' Acts on PanelDelete, the label last right-clicked. For a panel after the first, the previous
    ''' panel on the same side is passed in too, and both are written back when the dialog reports
    ''' saved.
    ''' </summary>
    Private Sub mnuAddHardware_Click(sender As Object, e As EventArgs) Handles mnuAddHardware.Click

        Dim GL As String
        GL = _Left(PanelDelete.Tag, 1)
        Dim P As Integer
        P = dbl(_Right(PanelDelete.Tag, 1)) - 1

        If GL = "L" Then
            frmHardware.thisPanel = LeftPanel(P)
            frmHardware.thisLocation = m3dPanel.iLoc.iLeft
            If P > 0 Then
                frmHardware.prevPanel = LeftPanel(P - 1)
            End If
        End If
        If GL = "R" Then
            frmHardware.thisPanel = RightPanel(P)
            frmHardware.thisLocation = m3dPanel.iLoc.iRight
            If P > 0 Then
                frmHardware.prevPanel = RightPanel(P - 1)
            End If
        End If
        frmHardware.thisIndex = P
        frmHardware.ShowDialog()
        If frmHardware.saved Then
            If GL = "L" Then
                LeftPanel(P) = frmHardware.thisPanel
                If P > 0 Then
                    LeftPanel(P - 1) = frmHardware.prevPanel
                End If
            End If
            If GL = "R" Then
                RightPanel(P) = frmHardware.thisPanel
                If P > 0 Then
                    RightPanel(P - 1) = frmHardware.prevPanel
                End If
            End If
        End If
        frmHardware.Dispose()
        Display()
        liveFeedback()
    End Sub

End Class
