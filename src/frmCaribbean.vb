' Drives one order-configuration form. The Shown handler either loads an existing order by serial
' number or starts a new one. After that, each refresh goes through Display, which copies the
' control selections into shared module-level option fields and forces a few option combinations.
' It then rebuilds the validation text and price in liveFeedback, relabels the side panels and
' redraws the 3D preview. The order record MyOrder is a positional string array shared with the
' imported modules. Closing saves when there are no errors, marks the configuration inactive and
' clears the shared state so the next form opens fresh.
Imports QE_Creator.mGlobal
Imports QE_Creator.mCaribbean
Imports QE_Creator.mDataSQL
Partial Public Class frmCaribbean
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Cleared only by the in-use prompt in the Shown handler, which closes before dbConfigActive
    ''' runs. Closing then neither saves nor calls dbConfigInactive.
    ''' </summary>
    Dim logoutOnClose As Boolean = True

    Friend WithEvents cmbBaseL As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbDoor As System.Windows.Forms.ComboBox
    Friend WithEvents btnTransaction As System.Windows.Forms.Button
    Friend WithEvents ck3Hinge As System.Windows.Forms.CheckBox
    Friend WithEvents lblConvert As System.Windows.Forms.Label
    Friend WithEvents Status1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ssSerial As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssRole As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssEmail As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssLocation As System.Windows.Forms.ToolStripStatusLabel

    Public Sub Display()
        ' Nothing runs until the Shown handler sets frmLoaded, so Resize events and control
        ' changes raised during construction and Load are ignored. Nothing runs while Loading is
        ' True either.
        If (frmLoaded = False) Or (Loading = True) Then Exit Sub
        ' For example, UnitQty 1 gives "1 Unit" and UnitQty 3 gives "3 Units".
        lblQty.Text = CStr(UnitQty) + " Unit" & IIf(UnitQty > 1, "s", "")
        ' InStr returns 0 when "Shower Guard" is absent, so the NORREVO box is disabled only for
        ' glass whose text contains that phrase.
        ckNORREVO.Enabled = InStr(cmbGlass.Text, "Shower Guard") = 0
        ' The box is cleared only when the order is editable, so a read-only order keeps its
        ' stored value.
        If OK_toMaintain = True And ckNORREVO.Enabled = False Then
            ckNORREVO.Checked = False
        End If
        ' branch is the first two characters of tCust2.
        branch = _Left(tCust2.Text, 2)
        optHDColor = cmbColor.SelectedItem
        optGLColor = cmbGlass.SelectedItem
        CarColorOpt = cmbColor.SelectedIndex
        CarGlassOpt = cmbGlass.SelectedIndex
        CarDoorOpt = cmbDoor.SelectedIndex
        AtlCurbOpt = cmbCurb.SelectedIndex
        ' The strike option is not read from any control; it is set to PolyStrikeJamb on every
        ' pass.
        AtlStrikeOpt = AtlStrikeOpts.PolyStrikeJamb
        AtlBaseOptL = cmbBaseL.SelectedIndex
        AtlBaseOptR = cmbBaseR.SelectedIndex
        ' A notched panel cannot sit on the Thold base, and liveFeedback reports the same
        ' combination as an error. AtlBaseOptL keeps the old value for the rest of this pass and
        ' is re-read on the next Display call.
        If hasNotchedPanelL() = True And AtlBaseOptL = AtlBaseOpts.Thold Then
            cmbBaseL.SelectedIndex = 1
        End If
        If hasNotchedPanelR() = True And AtlBaseOptR = AtlBaseOpts.Thold Then
            cmbBaseR.SelectedIndex = 1
        End If
        ' The base label and picker for each side are shown only when that side has a panel base.
        Label4.Visible = hasPanelBaseL()
        cmbBaseL.Visible = hasPanelBaseL()
        Label13.Visible = hasPanelBaseR()
        cmbBaseR.Visible = hasPanelBaseR()
        Car3Hinges = ck3Hinge.Checked
        optHandle = cmbHandle.SelectedIndex
        optHandleLocation = IIf(ckHandleLeft.Checked, iLoc.iLeft, iLoc.iRight)
        ' For a user-placed handle, the stored edge and bottom offsets and the hole size are
        ' pushed back into their controls.
        If optHandlePosition = mPacific.HandlePositions.User Then
            txtPE.Text = optHandleEdge
            txtPB.Text = optHandleBottom
            cmbHole.SelectedItem = optHandleHole
        End If
        ' Exactly one add-panel button is enabled at a time, following the handle-side box.
        btnAddLeftPanel.Enabled = ckHandleLeft.Checked
        btnAddRightPanel.Enabled = Not ckHandleLeft.Checked

        ' MyOrder slots 7 and 8 hold creator and date, 9 and 10 the maintainer, and 16 and 17 the
        ' orderer. Each date is formatted through CDate_ with dateFormat.
        If Not MyOrder(7) Is Nothing Then
            lblCrtdBy.Text = String.Format("Created By: {0} {1}", MyOrder(7), CDate_(MyOrder(8), dateFormat))
        Else
            lblCrtdBy.Text = ""
        End If

        If Not MyOrder(9) Is Nothing Then
            lblLstMntnBy.Text = String.Format("Maintained By: {0} {1}", MyOrder(9), CDate_(MyOrder(10), dateFormat))
        Else
            lblLstMntnBy.Text = ""
        End If

        If Ordered_Status() Then
            lblOrdBy.Text = String.Format("Ordered By: {0} {1}", MyOrder(16), CDate_(MyOrder(17), dateFormat))
        Else
            lblOrdBy.Text = ""
        End If

        ' VB compares Nothing equal to "", so a missing slot 74 also clears the label.
        If MyOrder(74) <> "" Then lblConvert.Text = "Converted To: " & MyOrder(74) Else lblConvert.Text = ""

        ' Validation runs before the label layout and the 3D rebuild. PB1 then takes whatever
        ' bitmap m3dPanel.Camera holds after my3d.
        liveFeedback()
        ActivePanelDisplay()
        my3d()
        PB1.Image = m3dPanel.Camera.Bmp
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus like Tab, and SuppressKeyPress stops the same key press from also
        ' reaching the focused control.
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmCaribbean_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' A resize redraws the preview; before Shown, the guard in Display makes this a no-op.
        Display()
    End Sub

    Private Sub frmCaribbean_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If dev Then BackColor = devColor
        ' The extra color is appended after the designer items, so it takes the last index in the
        ' list.
        If inhouse Then cmbColor.Items.Add("PC Matte Black")
        ' The lookup tables are loaded once per form instance and released again in FormClosing.
        NS_Parts = dbNS_Parts()
        GridPrices = dbAtlanticGrid()
        custPrice = dbCustPrice()
        ' loadDefaults runs while frmLoaded is still False, so its SelectedIndex changes trigger
        ' no Display work.
        loadDefaults()
    End Sub

    Private Sub frmCaribbean_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim myConfig As String
        Dim msgStr As String
        ' Set first so that the Display calls below actually run.
        frmLoaded = True
        ssName.Text = MyUser(3)
        ssRole.Text = Role_toString(MyUser(4))
        ssEmail.Text = MyUser(6)
        ssLocation.Text = MyUser(5)
        ' A positive SerialNum opens a stored order. Otherwise dbNextSerial is relied on to set
        ' SerialNum, which newOrder then stores in slot 0.
        If SerialNum > 0 Then
            ssSerial.Text = SerialNum
            ' For serial 1234 the XML path is tmpPath & "1234.xml".
            myConfig = tmpPath & SerialNum.ToString & ".xml"
            MyOrder = dbConfig(SerialNum)
            ' Slot 80 names whoever is in the configuration, and the check applies only at status
            ' 2. With the default OK-only buttons the box returns Ok, so this path closes the form
            ' without marking the configuration active.
            If MyOrder(80) <> "" And MyOrder(2) = 2 Then
                msgStr = _
                      String.Format("{0} is in this configuration{1}", MyOrder(80), vbCrLf) &
                      String.Format("{0}", vbCrLf) &
                      "OK - Close this config"
                If MsgBox(msgStr) = MsgBoxResult.Ok Then
                    logoutOnClose = False
                    Close()
                    Exit Sub
                End If
            End If
            ' The configuration is marked active before its XML is read into the shared state that
            ' Display then copies.
            dbConfigActive(SerialNum)
            customer = dbCustomer(MyOrder(4))
            CaribbeanConfigOpen(myConfig)
            tCust1.Text = MyOrder(4)
            tLoc.Text = MyOrder(3)
            tPO.Text = MyOrder(5)
            tBuilder.Text = MyOrder(6)
            Display()
            ' Editing rights come from the status in slot 2, and that check also sets the status
            ' text.
            StatusOK_toMaintain()
            ' Slot 18 holds the order notes, which are shown once on opening.
            If MyOrder(18) <> "" Then MsgBox(MyOrder(18), MsgBoxStyle.Information, "ATTENTION: Order Notes")
        Else
            dbNextSerial()
            MyOrder = newOrder(SerialNum)
            ssSerial.Text = SerialNum
            ' The Tag flags a serial that has been issued but not yet saved.
            ssSerial.Tag = "new"
            OK_toMaintain = True
        End If
        If inhouse Then
            If tCust1.Text = "" Then
                ' In-house users with no customer pick one first and then answer the NORREVO
                ' dialog.
                selectCustomer()
                ' The NORREVO choice is handed to the dialog and read back before the dialog is
                ' disposed.
                frmNORREVO.ckNORREVO.Checked = ckNORREVO.Checked
                frmNORREVO.ShowDialog()
                ckNORREVO.Checked = frmNORREVO.ckNORREVO.Checked
                frmNORREVO.Dispose()
            Else
                customer = dbCustomer(tCust1.Text)
            End If
        Else
            ' Outside users get their customer and location fixed from MyUser slots 7 and 5, and
            ' in-house-only controls are hidden.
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
            ' For net-price customers, a multiplier of "1" is shown blank, which sends
            ' liveFeedback down the price path without a multiplier.
            If RoleIsCustomerNet() And txtMultiplier.Text = "1" Then txtMultiplier.Text = ""
        End If
        AdjustCustomerPricesToList(customer(10))
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
        ' The customer and location are written back into the order, since the branches above may
        ' have changed them.
        MyOrder(4) = tCust1.Text
        MyOrder(3) = tLoc.Text
        mnuDefaults.Visible = ProgrammerMe()
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        Display()
        Project = dbProject(SerialNum)
        ' A non-empty Project(0) ties the order to a project. Submitting and moving to direct are
        ' then disabled, and only admins or CSRs with MyUser(23) = "1" get the quote and project
        ' controls.
        If Project(0) <> "" Then
            mnuSubmit.Enabled = False
            mnuToDirect.Enabled = False
            'Ready to quote?
            If RoleIsAdmin() Or (RoleIsCSR() And MyUser(23) = "1") Then
                btnQuote.Enabled = True
                btnProject.Visible = True
                ShowProjectDetail()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The color, glass and door pickers start at -1 so the user must choose them; liveFeedback
    ''' lists each unset picker as an error.
    ''' </summary>
    Private Sub loadDefaults()
        ckNORREVO.Checked = optNORREVO
        cmbColor.SelectedIndex = -1
        cmbGlass.SelectedIndex = -1
        cmbDoor.SelectedIndex = -1
        cmbCurb.SelectedIndex = 0
        cmbBaseL.SelectedIndex = AtlBaseOptL
        cmbBaseR.SelectedIndex = AtlBaseOptR
        cmbHandle.SelectedIndex = optHandle
        txtTotal.Text = "0"
        ckHandleLeft.Checked = False
        lblLW.Text = "Plumb"
        lblRW.Text = "Plumb"
    End Sub

    Private Sub frmCaribbean_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' When there are errors, answering No cancels the close, and Yes closes without saving.
        ' When there are none, the order is saved unless the in-use prompt cleared logoutOnClose.
        If hasErrors(False) Then
            If MsgBox("Close Without Saving", vbYesNo, "Caribbean Series") = vbNo Then
                e.Cancel = True
                Exit Sub
            End If
        Else
            If logoutOnClose Then saveThis(False)
        End If
        ' The shared state is reset so the next form starts clean; a SerialNum of 0 makes the next
        ' Shown create a new order.
        If logoutOnClose Then dbConfigInactive(SerialNum)
        SerialNum = 0
        CaribbeanReset()
        NS_Parts = Nothing
        GridPrices = Nothing
        custPrice = Nothing
        frmLoaded = False
        Loading = False
    End Sub

    Private Function newOrder(serial As String) As String()
        ' 87 slots (0 to 86); slots not set here stay Nothing.
        Dim tempOrder(86) As String
        tempOrder(0) = serial
        tempOrder(4) = tCust1.Text
        tempOrder(3) = tLoc.Text
        ' Status 1 is stored as the string "1", and StatusOK_toMaintain treats it as editable.
        tempOrder(2) = 1
        tempOrder(5) = ""   '5  Customer_Po
        tempOrder(6) = ""   '6  End_Customer
        tempOrder(15) = ""  '15 Current_Owner
        tempOrder(18) = ""  '18 Order note
        Return tempOrder
    End Function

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
        ' The fabricated-door box follows submit rights, not edit rights.
        ckFabDoor.Enabled = OK_toSubmit()
        btnQuote.Enabled = OK_toMaintain
        ' A read-only order still gets an enabled quote button while it has no quote attached.
        If btnQuote.Enabled = False And quoteAttached(SerialNum) = False Then btnQuote.Enabled = True
    End Sub
    Private Sub StatusOK_toMaintain()
        ssStatus.Text = Status_toString(MyOrder(2), MyOrder(68))

        ' The production role is checked first, so it stays read-only even at status 1.
        If RoleIsProduction() Then
            OK_toMaintain = False
            btnNew.Enabled = False
            mnuNew.Visible = False
            mnuToDirect.Visible = False
        ElseIf MyOrder(2) = 1 OrElse allowChangeAfterOrder() Then
            OK_toMaintain = True
        ElseIf MyOrder(2) = 8 And RoleIsAdmin() Then
            OK_toMaintain = True
        Else
            OK_toMaintain = False
            MsgBox("This configuration is not in a status that can be maintained" & vbNewLine & "However, you may create a new configuration from this instance", MsgBoxStyle.Information)
            ' At status 4, admins and CSRs with MyUser(21) = "1" also get the revise-date button.
            If MyOrder(2) = 4 Then If RoleIsAdmin() Or (RoleIsCSR() And MyUser(21) = "1") Then btnReviseDate.Visible = True
        End If
        setForm_OK_toMaintain()
    End Sub

    Private Function StatusOK_toSubmit() As Boolean
        ssStatus.Text = Status_toString(MyOrder(2), MyOrder(68))
        ' In-house users can submit when OK_toSubmit allows it, or at status 8 when they are
        ' admins.
        If inhouse Then
            If OK_toSubmit() Then
                StatusOK_toSubmit = True
            ElseIf MyOrder(2) = 8 And RoleIsAdmin() Then
                StatusOK_toSubmit = True
            Else
                StatusOK_toSubmit = False
            End If
        Else
            ' Outside users can submit only at status 1 or 10 and only with submit rights. Any
            ' other status leaves the function result at its default of False.
            If MyOrder(2) = 1 Or MyOrder(2) = 10 Then
                StatusOK_toSubmit = True
                If Not RoleIsCustomerCanSubmit() Then Return False
            End If
        End If
        ' This check overrides everything above: a blank customer or the codes "1", "3" or "10"
        ' can never submit. For example, status 10 with submit rights and tCust1 "10" gives False.
        If tCust1.Text = "" Or tCust1.Text = "1" Or tCust1.Text = "3" Or tCust1.Text = "10" Then Return False
    End Function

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
        Dim leftCount, rightCount As Integer
        ' The loop indexes RightPanel with LeftPanel's bound, so both arrays must be the same
        ' length. The three labels below read slots 0 to 2, so panels must fill each array from
        ' index 0 without gaps.
        For i% = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then leftCount = leftCount + 1
            If RightPanel(i) IsNot Nothing Then rightCount = rightCount + 1
        Next

        If leftCount > 0 Then
            ' The width label moves one slot past the last shown panel label. With two left panels
            ' it takes lblL3's place, and with three it takes lblPlumbDistL's place.
            lblLW.Location = lblL2.Location
            lblL1.Visible = True
            lblL1.Text = LeftPanel(0).pName
        End If
        If leftCount > 1 Then
            lblLW.Location = lblL3.Location
            lblL2.Visible = True
            lblL2.Text = LeftPanel(1).pName
        End If
        If leftCount > 2 Then
            lblLW.Location = lblPlumbDistL.Location
            lblL3.Visible = True
            lblL3.Text = LeftPanel(2).pName
        End If

        If rightCount > 0 Then
            lblRW.Location = lblR2.Location
            lblR1.Visible = True
            lblR1.Text = RightPanel(0).pName
        End If
        If rightCount > 1 Then
            lblRW.Location = lblR3.Location
            lblR2.Visible = True
            lblR2.Text = RightPanel(1).pName
        End If
        If rightCount > 2 Then
            lblRW.Location = lblPlumbDistR.Location
            lblR3.Visible = True
            lblR3.Text = RightPanel(2).pName
        End If
    End Sub

#Region " HELP ICONS "
    Private Sub NORREVO_HelpIcon_DoubleClick(sender As Object, e As EventArgs) Handles NORREVO_HelpIcon.DoubleClick
        ' The help image is opened from a fixed path under mGlobal.url.
        Dim url As String = mGlobal.url & "Documents/NORREVO_Info.png"
        openLink(url)
    End Sub

    Private Sub Door_HelpIcon_DoubleClick(sender As Object, e As EventArgs) Handles DoorHelpIcon.DoubleClick
        Dim url As String = mGlobal.url & "Documents/Door_Opening.png"
        openLink(url)
    End Sub
#End Region

#Region " Labels "
    ''' <summary>
    ''' One pair of fonts is shared by every label, rather than a new font per hover.
    ''' </summary>
    Private hoverFont As New Font("Microsoft Sans Serif", 8.0!, FontStyle.Bold Or FontStyle.Underline)
    Private plainFont As New Font("Microsoft Sans Serif", 8.0!, FontStyle.Regular)

    Private Sub labels_MouseHover(sender As Object, e As EventArgs) Handles lblL1.MouseEnter, lblL2.MouseEnter, lblL3.MouseEnter,
        lblLev.MouseEnter, lblLW.MouseEnter, lblR1.MouseEnter, lblR2.MouseEnter, lblR3.MouseEnter, lblRW.MouseEnter
        ' sender is used late-bound, so any control wired to this handler must have a Font
        ' property.
        sender.Font = hoverFont
    End Sub
    Private Sub labels_MouseLeave(sender As Object, e As EventArgs) Handles lblL1.MouseLeave, lblL2.MouseLeave, lblL3.MouseLeave,
        lblLev.MouseLeave, lblLW.MouseLeave, lblR1.MouseLeave, lblR2.MouseLeave, lblR3.MouseLeave, lblRW.MouseLeave
        sender.Font = plainFont
    End Sub
#End Region
    Private Sub labels_MouseDown(sender As Object, e As MouseEventArgs) Handles lblL1.MouseDown, lblL2.MouseDown, lblL3.MouseDown,
        lblR1.MouseDown, lblR2.MouseDown, lblR3.MouseDown
        ' A right-click keeps the label in PanelDelete for the popup menu's actions.
        If e.Button = MouseButtons.Right Then
            PanelDelete = sender
            Popup.Show(sender, e.Location)
        ElseIf e.Button = MouseButtons.Left Then
            ' The Tag holds side plus one-based position, so "L2" selects LeftPanel(1).
            Dim side As String = _Left(sender.Tag, 1)
            Dim ind As Integer = dbl(_Right(sender.Tag, 1)) - 1
            If side = "L" Then
                frmCarAddPanel.thisPanel = LeftPanel(ind)
                frmCarAddPanel.thisLocation = iLoc.iLeft
            End If
            If side = "R" Then
                frmCarAddPanel.thisPanel = RightPanel(ind)
                frmCarAddPanel.thisLocation = iLoc.iRight
            End If
            ' The panel editor always receives a thickness of 0.25 and the door height as the unit
            ' height.
            frmCarAddPanel.thisThick = 0.25
            frmCarAddPanel.thisIndex = ind
            frmCarAddPanel.thisTotal = txtTotal.Text
            frmCarAddPanel.thisDoorW = txtDW.Text
            frmCarAddPanel.thisDoorH = txtDH.Text
            frmCarAddPanel.thisUnitH = txtDH.Text
            frmCarAddPanel.thisGlass = cmbGlass.Text
            frmCarAddPanel.editMode = True
            frmCarAddPanel.ShowDialog()
            ' The panel is replaced only when the editor reports saved. Disposing afterwards makes
            ' the next use create a fresh dialog, and Display redraws either way.
            If frmCarAddPanel.saved = True Then
                If side = "L" Then LeftPanel(ind) = frmCarAddPanel.thisPanel
                If side = "R" Then RightPanel(ind) = frmCarAddPanel.thisPanel
            End If
            frmCarAddPanel.Dispose()
            Display()
        End If
    End Sub

    ''' <summary>
    ''' Errors block the BOM, notices come from the parts supply, warnings only alert. The help box
    ''' shows the most severe list that is not empty.
    ''' </summary>
    Private Sub liveFeedback()
        Dim sWarning As String = ""
        Dim sNotice As String = ""
        Dim sError As String = ""

        If cmbColor.SelectedIndex = -1 Or cmbColor.Text = "" Then sError &= "! Select Unit Color" & vbNewLine
        If cmbGlass.SelectedIndex = -1 Or cmbGlass.Text = "" Then sError &= "! Select Glass Color" & vbNewLine
        If cmbDoor.SelectedIndex = -1 Then sError &= "! Select Door Mount" & vbNewLine
        If cmbCurb.SelectedIndex = -1 Then sError &= "! Select Curb Option" & vbNewLine

        ' A mismatch goes into both lists. Errors take over the help box, so the instruction lines
        ' in the warning show only in its tooltip.
        If dbl(txtTotal.Text) <> LevelOpening(txtDW.Text) Then
            sWarning &= "! Total Opening is NOT equal to Door plus Inline(s)" & vbNewLine
            sWarning &= "   >> Double_click Total Opening to make it equal to Door + Inline(s)" & vbNewLine
            sWarning &= "   >> Add a Panel OR Edit Panel and Double_click Panel Width" & vbNewLine
            sError &= "! Total Opening is NOT equal to Door plus Inline(s)" & vbNewLine
        End If
        If dbl(txtTotal.Text) = 0 Then
            sError &= "! Enter Dimension for Total Opening" & vbNewLine
            txtTotal.ForeColor = Color.Red
        Else
            txtTotal.ForeColor = Color.Black
        End If
        If dbl(txtDW.Text) = 0 Then
            sError &= "! Door Width Required" & vbNewLine
            txtDW.ForeColor = Color.Red
        Else
            txtDW.ForeColor = Color.Black
        End If
        If dbl(txtDH.Text) = 0 Then
            sError &= "! Door Height Required" & vbNewLine
            txtDH.ForeColor = Color.Red
        Else
            txtDH.ForeColor = Color.Black
        End If

        ' Glass capacity, the industry minimum width and towel bars are checked on every panel.
        For i As Integer = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then
                If LeftPanel(i).glassLite IsNot Nothing AndAlso LeftPanel(i).glassLite.panel IsNot Nothing Then
                    With LeftPanel(i).glassLite.panel
                        ' The one-based position appears in the message, so a 1.25-wide panel at i
                        ' = 0 is reported as LeftPanel(1).
                        sError += GlassCapacityFeedback(.topwidth, .panelheight, .glasscolor, .glassthick)
                        If .PanelWidth < 1.5 Then sError += "! 1 1/2"" minimum width limit. LeftPanel(" & i + 1 & ") " & Frac(.panelwidth) & vbNewLine
                    End With
                End If
                sError += TowelBarValidation(LeftPanel(i))
            End If
            If RightPanel(i) IsNot Nothing Then
                If RightPanel(i).glassLite IsNot Nothing AndAlso RightPanel(i).glassLite.panel IsNot Nothing Then
                    With RightPanel(i).glassLite.panel
                        sError += GlassCapacityFeedback(.topwidth, .panelheight, .glasscolor, .glassthick)
                        If .PanelWidth < 1.5 Then sError += "! 1 1/2"" minimum width limit. RightPanel(" & i + 1 & ") " & Frac(.panelwidth) & vbNewLine
                    End With
                End If
                sError += TowelBarValidation(RightPanel(i))
            End If
        Next
        ' The door panel gets only the towel-bar check, not the glass checks.
        sError &= TowelBarValidation(DoorPanel)

        ' A notched panel cannot sit on a buttress threshold.
        If AtlBaseOptL = AtlBaseOpts.Thold And hasNotchedPanelL() Then sError &= "! Buttress Threshold not for use with for Notched Panels. Change Left Panel Base" & vbNewLine
        If AtlBaseOptR = AtlBaseOpts.Thold And hasNotchedPanelR() Then sError &= "! Buttress Threshold not for use with for Notched Panels. Change Right Panel Base" & vbNewLine

        ' Curb leveler works only over a full curb base without rises or returns.
        If curbLeveler = True Then
            If hasNotchedPanel() Or hasButtressPanel() Or hasReturnPanel() Then sError &= "! Curb Leveler is not compatable with Rises or Returns" & vbNewLine
            If Not AtlCurbOpt = AtlCurbOpts.CurbBase Then sError &= "! Curb Leveler for use with Full Curb Base" & vbNewLine
        End If

        If panelsHaveBaseOrTopOutage() Then sError &= "! Set panel base and top outages to 'Level' for configurations with a door" & vbNewLine

        sError += validatePanelHeights(txtDH.Text, lblLev.Text, "Level")
        ' This helper receives sError itself rather than returning text to append;
        ' checkBomNegatives below does the same.
        checkBomOverSizePatternGlass(sError, unitBOM)

        If inhouse = True Then
            If tPO.Text.Trim = "" Then sError &= "! PO required" & vbNewLine
            If tBuilder.Text.Trim = "" Then sError &= "! Builder & Lot Information required" & vbNewLine
        End If

        If hasMissingPart Then sNotice &= "! BOM has missing part" & vbNewLine
        If ComingSoon <> "" Then sNotice &= "! Part cannot be used : " & ComingSoon & vbNewLine
        If SupplyIssue <> "" Then sNotice &= "! Supply Chain Issue : " & SupplyIssue & vbNewLine & "  Check ETA calculator for recommended alternatives" & vbNewLine

        If PowderCoat(cmbColor.Text) Then sWarning &= "! Powder Coated color option, Extended lead time " & vbNewLine
        sWarning += SoldAsIs()
        sWarning += glassOversizedForTruck()
        checkBomNegatives(sError, unitBOM)

        ' Errors override notices, and notices override warnings. The tooltip is set only from
        ' warnings, so it keeps that text while errors are displayed.
        txtHelp.Text = ""
        ToolTip1.SetToolTip(txtHelp, "")
        If Len(sWarning) > 0 Then
            txtHelp.ForeColor = Color.Orange
            txtHelp.Text = "ATTENTION : " & vbNewLine & sWarning
            ToolTip1.SetToolTip(txtHelp, txtHelp.Text)
        End If
        If Len(sNotice) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERROR_C : " & vbNewLine & sNotice
        End If
        If Len(sError) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERRORS : " & vbNewLine & sError
        End If

        lblIsStock.Text = IIf(StockDoor = True, "Stock Door", "Custom Door")

        ' The price is 0 without a BOM or with errors; otherwise the list price is rounded to two
        ' places, so 1234.5 shows as "1234.50".
        If unitBOM Is Nothing OrElse hasErrors(True) Then
            lblPrice.Text = 0
        Else
            lblPrice.Text = Math.Round(unitBOM.BomListPrice, 2).ToString("#.00")
        End If
        ' In-house users with a customer, and net-price outside users with a blank multiplier, are
        ' priced without the multiplier box. Every other case passes txtMultiplier.
        If inhouse = True AndAlso customer IsNot Nothing AndAlso unitBOM IsNot Nothing Then
            displayPrice(lblPrice, ToolTip1)
        ElseIf inhouse = False AndAlso RoleIsCustomerNet() AndAlso unitBOM IsNot Nothing AndAlso txtMultiplier.Text = "" Then
            displayPrice(lblPrice, ToolTip1)
        Else
            displayPrice(lblPrice, ToolTip1, txtMultiplier)
        End If
    End Sub

    ''' <summary>
    ''' Puts the handle on the 3D door; nothing is drawn while the door width or height box holds "0".
    ''' </summary>
    Private Sub setHandle(p As m3dPanel.PanelDims, location As m3dPanel.iLoc)
        If txtDW.Text = "0" Or txtDH.Text = "0" Then Exit Sub
        If noDoor Then Exit Sub
        ' Handle indexes 1 and 7 set the flag that is passed to AddHandle_3D along with the
        ' offsets and the hole size.
        Dim sHolesbl As Boolean = cmbHandle.SelectedIndex = 1 Or cmbHandle.SelectedIndex = 7
        m3dPanel.AddHandle_3D(Shower, p, location, txtPS.Text, txtPE.Text, txtPB.Text, txtTB.Text, Decm(cmbHole.Text), sHolesbl)
    End Sub

    Private Sub btnDefault_Click(sender As Object, e As EventArgs) Handles btnDefault.Click
        ' Only the programmer check can force editing on, whatever the order status.
        If ProgrammerMe() Then
            OK_toMaintain = True
            setForm_OK_toMaintain()
        End If
    End Sub

End Class
