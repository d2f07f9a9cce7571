' Edits a single Atl-Hybrid configuration, identified by the shared SerialNum, whose fields live
' in the shared string array MyOrder. On Load, lookup tables and default control values are set
' up. On Shown, an existing configuration is read or a fresh serial and order array is created,
' then who may edit or submit it is decided. Display runs after most changes: it copies control
' state into shared option variables and redraws the labels and 3D preview. It returns early until
' frmLoaded is set. FormClosing saves the configuration (or discards it after a prompt), releases
' the tables and resets the shared flags.
Imports QE_Creator.mGlobal
Partial Public Class frmHybrid
    Inherits System.Windows.Forms.Form

    Friend WithEvents ckFabDoor As System.Windows.Forms.CheckBox
    Friend WithEvents lblLev As System.Windows.Forms.Label
    Friend WithEvents btnReviseDate As Button
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents lblOrdBy As Label
    Friend WithEvents lblLstMntnBy As Label
    Friend WithEvents lblCrtdBy As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents lblQty As Label
    Friend WithEvents btnProject As Button
    Friend WithEvents btnTransaction As Button
    Friend WithEvents ckTwoPoints As CheckBox
    Friend WithEvents Label13 As Label
    Friend WithEvents cmbCurb As ComboBox
    Friend WithEvents lblConvert As Label
    Friend WithEvents Status1 As StatusStrip
    Friend WithEvents ssSerial As ToolStripStatusLabel
    Friend WithEvents ssStatus As ToolStripStatusLabel
    Friend WithEvents ssName As ToolStripStatusLabel
    Friend WithEvents ssRole As ToolStripStatusLabel
    Friend WithEvents ssEmail As ToolStripStatusLabel
    Friend WithEvents ssLocation As ToolStripStatusLabel
    ''' <summary>
    ''' Both fonts are shared, so every instance and every label reuses the same two Font objects
    ''' instead of building one on each mouse move.
    ''' </summary>
    Private Shared ReadOnly hoverFont As Font = New Font("Microsoft Sans Serif", 8, FontStyle.Underline Or FontStyle.Bold)
    Private Shared ReadOnly plainFont As Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)

    ''' <summary>
    ''' Redraws the form from its controls and MyOrder; called from Resize, Shown and elsewhere, so
    ''' it must stay cheap and repeatable.
    ''' </summary>
    Public Sub Display()
        ' frmLoaded is set only in Shown and cleared in FormClosing, so Resize events fired during
        ' construction do nothing here.
        If Not frmLoaded Then Exit Sub
        If Loading Then Exit Sub

        ' UnitQty 1 gives "1 Unit"; 3 gives "3 Units".
        lblQty.Text = UnitQty & " Unit" & IIf(UnitQty > 1, "s", "")

        ' InStr returns 0 when the text is absent, so NORREVO is disabled only for glass containing
        ' "Shower Guard".
        ckNORREVO.Enabled = InStr(cmbGlass.Text, "Shower Guard") = 0

        ' this must be done each time someone changes to de-select the checked box.
        If OK_toMaintain And Not ckNORREVO.Enabled Then ckNORREVO.Checked = False

        ' The shared option variables below are what the rest of the program reads, so they are
        ' refreshed on every redraw; a cleared combo (index -1) yields Nothing or -1 here.
        branch = _Left(tCust2.Text, 2)
        optHDColor = cmbColor.SelectedItem
        optGLColor = cmbGlass.SelectedItem
        AtlCurbOpt = cmbCurb.SelectedIndex
        optOptionTop = cmbOptionTop.SelectedItem
        optOptionGL = cmbOptionGL.SelectedItem
        optPanelInstallB = cmbPanelInstallB.SelectedItem
        optPanelInstallW = cmbPanelInstallW.SelectedItem
        optHandle = cmbHandle.SelectedIndex
        optHandleLocation = IIf(ckHandleLeft.Checked, iLoc.iLeft, iLoc.iRight)

        ' With a user-defined handle position, the stored edge, bottom and hole values are pushed
        ' back into the text boxes, so they win over whatever was typed.
        If optHandlePosition = HandlePositions.User Then
            txtPE.Text = optHandleEdge
            txtPB.Text = optHandleBottom
            cmbHole.SelectedItem = optHandleHole
        End If

        ' The add-panel button is enabled only on the side opposite the handle: a left handle
        ' enables only the left button.
        btnAddLeftPanel.Enabled = ckHandleLeft.Checked
        btnAddRightPanel.Enabled = Not ckHandleLeft.Checked

        ' The face selector only matters when either install method uses fab panel clamps, so it
        ' is hidden otherwise.
        Dim lvis As Boolean = optPanelInstallB = "Panel Clamps (fab)" Or optPanelInstallW = "Panel Clamps (fab)"
        lblFace.Visible = lvis
        cmbFace.Visible = lvis

        ' ckTwoPoints is offered only when panels exist and the wall/bottom mounting values match
        ' one of these cases. When it is hidden it is also unchecked, so overrideMounting drops
        ' back to False.
        If ((atWall = 0 And atBtm = 0) Or
           (atTop = PanelStyles.Sleeve And atBtm = 0) Or
           (atTop = 0 And atBtm = 0)) AndAlso
           hasPanels() Then

            ckTwoPoints.Visible = True
        Else
            ckTwoPoints.Visible = False
            ckTwoPoints.Checked = False
        End If
        overrideMounting = ckTwoPoints.Checked

        ' MyOrder slots left unset by newOrder are Nothing, so a new configuration shows blank
        ' audit labels.
        If MyOrder(7) Is Nothing Then
            lblCrtdBy.Text = ""
        Else
            lblCrtdBy.Text = String.Format("Created By: {0} {1}", MyOrder(7), CDate_(MyOrder(8), dateFormat))
        End If

        If MyOrder(9) Is Nothing Then
            lblLstMntnBy.Text = ""
        Else
            lblLstMntnBy.Text = String.Format("Maintained By: {0} {1}", MyOrder(9), CDate_(MyOrder(10), dateFormat))
        End If

        If Ordered_Status() Then
            lblOrdBy.Text = String.Format("Ordered By: {0} {1}", MyOrder(16), CDate_(MyOrder(17), dateFormat))
        Else
            lblOrdBy.Text = ""
        End If

        ' VB treats Nothing as equal to "", so an unset slot 74 also leaves the label empty.
        If MyOrder(74) <> "" Then
            lblConvert.Text = "Converted To: " & MyOrder(74)
        Else
            lblConvert.Text = ""
        End If

        liveFeedback()

        ' Panel labels are refreshed before my3d, and the picture box then takes the camera bitmap
        ' that call leaves behind.
        ActivePanelDisplay()
        my3d()

        PB1.Image = Camera.Bmp

    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter acts like Tab, moving focus forward through the tab order; suppressing the key
            ' keeps the control from also handling it.
            SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmHybrid_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        Display()
    End Sub

    ''' <summary>
    ''' Reads the lookup tables into shared variables before Shown runs, because the configuration
    ''' and pricing code there relies on them; FormClosing sets them back to Nothing.
    ''' </summary>
    Private Sub frmHybrid_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If Dev Then BackColor = DevColor
        If inhouse Then cmbColor.Items.Add("PC Matte Black")

        NS_Parts = dbNS_Parts()

        GridPrices = dbAtlanticGrid()
        custPrice = dbCustPrice()
        hinges = dbHinges()

        loadDefaults()

    End Sub

    Private Sub frmHybrid_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Set first so that the Display calls below actually redraw.
        frmLoaded = True

        ssName.Text = MyUser(3)
        ssRole.Text = Role_toString(MyUser(4))
        ssEmail.Text = MyUser(6)
        ssLocation.Text = MyUser(5)

        ' A positive SerialNum means an existing configuration is being opened. Otherwise a new
        ' serial is reserved so the order can be saved and looked up.
        If SerialNum > 0 Then  ' read in from a file or SQL
            ssSerial.Text = SerialNum
            Dim sFile As String = tmpPath & SerialNum.ToString & ".xml"
            MyOrder = dbConfig(SerialNum)
            ' A configuration that is Submitted and has a value in MyOrder(80) is closed before it is
            ' marked active. Setting logoutOnClose to False keeps FormClosing from saving it or
            ' calling dbConfigInactive on it.
            If MyOrder(80) <> "" And MyOrder(2) = ConfigStatus.Submitted Then
                Dim sMsg = $"{MyOrder(80)} is in this configuration{vbCrLf}{vbCrLf}OK - Close this config"
                Dim response = MsgBox(sMsg)
                If response = MsgBoxResult.Ok Then
                    logoutOnClose = False
                    Me.Close()
                    Return
                End If
            End If
            ' Marking the configuration active is balanced by dbConfigInactive in FormClosing when
            ' logoutOnClose is set.
            dbConfigActive(SerialNum)
            customer = dbCustomer(MyOrder(4))

            HybridConfigOpen(sFile)

            ' Slot 42 = "1" turns the fab-door box on; it is never turned off here, so a box
            ' already checked stays checked.
            If MyOrder(42) = "1" And Not ckFabDoor.Checked Then ckFabDoor.Checked = True

            tCust1.Text = MyOrder(4)
            tLoc.Text = MyOrder(3)
            tPO.Text = MyOrder(5)
            tBuilder.Text = MyOrder(6)

            Display()
            ' Runs after the first Display so the status text and edit rights reflect the loaded
            ' order. Then the order notes in slot 18 are shown, if any.
            StatusOK_toMaintain()
            If MyOrder(18) <> "" Then MsgBox(MyOrder(18), MsgBoxStyle.Information, "ATTENTION: Order Notes")

        Else
            dbNextSerial()
            MyOrder = newOrder(SerialNum)  ' have to use next serialnumber so can save and look it up
            ssSerial.Text = SerialNum
            ' The "new" tag marks the serial as freshly reserved; OK_toMaintain is set directly
            ' because a new order is always editable.
            ssSerial.Tag = "new"
            OK_toMaintain = True
        End If

        ' In-house users choose the customer and NORREVO through dialogs when none is set. Everyone
        ' else is locked to the account and location from MyUser.
        If inhouse Then
            If tCust1.Text = "" Then
                selectCustomer()
                frmNORREVO.ckNORREVO.Checked = ckNORREVO.Checked
                frmNORREVO.ShowDialog()
                ckNORREVO.Checked = frmNORREVO.ckNORREVO.Checked
                frmNORREVO.Dispose()
            Else
                customer = dbCustomer(tCust1.Text)
            End If
        Else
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

            ' For net-priced customer roles, the default multiplier of "1" is blanked instead of
            ' shown.
            If RoleIsCustomerNet() And txtMultiplier.Text = "1" Then txtMultiplier.Text = ""
        End If

        AdjustCustomerPricesToList(customer(10)) ' Multiplier Needed

        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
        ' Customer and location are written back into MyOrder. For users who are not in-house,
        ' this applies the values forced from MyUser above.
        MyOrder(4) = tCust1.Text
        MyOrder(3) = tLoc.Text

        mnuDefaults.Visible = ProgrammerMe()

        mnuSubmit.Enabled = StatusOK_toSubmit()

        ' Applies the edit rights for both the opened and the new path, then redraws once more
        ' with the final customer.
        setForm_OK_toMaintain()
        Display()

        Project = dbProject(SerialNum)
        ' When the serial belongs to a project, submitting and direct conversion are turned off
        ' for everyone. Only admins, or CSRs whose MyUser(23) is "1", get the quote button and
        ' project details.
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
    ''' <summary>
    ''' Resets controls to their starting state. Most combos are set to index -1 (no selection), so
    ''' Display reads Nothing for them until the user chooses.
    ''' </summary>
    Private Sub loadDefaults()
        ckNORREVO.Checked = optNORREVO
        cmbColor.SelectedIndex = -1
        cmbGlass.SelectedIndex = -1
        cmbOptionTop.SelectedIndex = -1
        cmbOptionGL.Text = optOptionGL
        cmbOptionGL.Enabled = False
        cmbPanelInstallB.SelectedIndex = -1
        cmbPanelInstallW.SelectedIndex = -1
        ' HngFace is one-based and the combo is zero-based; for example, HngFace 2 selects index
        ' 1.
        cmbFace.SelectedIndex = HngFace - 1 '(PanelClamps)
        cmbHandle.SelectedIndex = optHandle

        txtTotal.Text = "0"
        txtUH.Text = txtDH.Text
        ckHandleLeft.Checked = False

        lblLW.Text = "Plumb"
        lblRW.Text = "Plumb"
    End Sub

    Private Sub frmHybrid_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' When there are errors the user may cancel the close, which leaves the form and its
        ' active state untouched. Answering Yes closes without saving. Otherwise the configuration
        ' is saved only when logoutOnClose is True.
        If hasErrors(False) Then
            Dim response = MsgBox("Close Without Saving", vbYesNo, "Atl-Hybrid Series")
            If response = vbNo Then
                e.Cancel = True
                Return
            End If
        Else
            If logoutOnClose Then saveThis(False)
        End If

        If logoutOnClose Then dbConfigInactive(SerialNum)
        ' SerialNum is zeroed so the next opening of the form takes the new-order path in Shown.
        SerialNum = 0
        HybridReset()

        NS_Parts = Nothing
        GridPrices = Nothing
        hinges = Nothing
        custPrice = Nothing

        frmLoaded = False
        Loading = False

    End Sub

    ''' <summary>
    ''' Builds an 87-slot order array (indices 0 to 86). Only the customer, location, status and a
    ''' few text slots are filled; the rest stay Nothing.
    ''' </summary>
    Private Function newOrder(serial As String) As String()
        Dim order As String() = New String(86) {}
        order(0) = serial
        order(4) = tCust1.Text
        order(3) = tLoc.Text
        order(2) = ConfigStatus.Initiated
        order(5) = ""
        order(6) = ""
        order(15) = ""
        order(18) = ""
        Return order
    End Function

    ''' <summary>
    ''' Ties every editing control to OK_toMaintain, so it must run after OK_toMaintain changes.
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

        ckFabDoor.Enabled = OK_toSubmit()

        btnQuote.Enabled = OK_toMaintain
        ' A read-only configuration still gets the quote button when no quote is attached yet, so
        ' one can be produced.
        If Not btnQuote.Enabled And Not quoteAttached(SerialNum) Then btnQuote.Enabled = True
    End Sub

    ''' <summary>
    ''' Decides OK_toMaintain from role and status, in order. Production is always read-only and
    ''' cannot create new orders. Initiated orders, or those allowed by allowChangeAfterOrder, are
    ''' editable. Ordered ones are editable only for admins. Everything else is read-only with a
    ''' message.
    ''' </summary>
    Private Sub StatusOK_toMaintain()
        ssStatus.Text = Status_toString(MyOrder(2), MyOrder(68))

        If RoleIsProduction() Then
            OK_toMaintain = False
            btnNew.Enabled = False
            mnuNew.Visible = False
            mnuToDirect.Visible = False
        ElseIf MyOrder(2) = ConfigStatus.Initiated OrElse allowChangeAfterOrder() Then
            OK_toMaintain = True
        ElseIf MyOrder(2) = ConfigStatus.Ordered And RoleIsAdmin() Then
            OK_toMaintain = True
        Else
            OK_toMaintain = False
            MsgBox("This configuration is not in a status that can be maintained" & vbCrLf & _
                    "However, you may create a new configuration from this instance", MsgBoxStyle.Information)

            If MyOrder(2) = ConfigStatus.Submitted Then
                ' Only submitted configurations offer the revise-date button, and only to admins
                ' or CSRs whose MyUser(21) is "1".
                If RoleIsAdmin() Or (RoleIsCSR() And MyUser(21) = "1") Then btnReviseDate.Visible = True
            End If
        End If

        setForm_OK_toMaintain()
    End Sub

    ''' <summary>
    ''' Returns the result through the function name. In-house users follow OK_toSubmit, with an
    ''' extra allowance for admins on ordered configs. Others may submit only Initiated or Quoted
    ''' orders, and only if their role permits it.
    ''' </summary>
    Private Function StatusOK_toSubmit() As Boolean
        ssStatus.Text = Status_toString(MyOrder(2), MyOrder(68))
        If inhouse Then
            If OK_toSubmit() Then
                StatusOK_toSubmit = True
            ElseIf MyOrder(2) = ConfigStatus.Ordered And RoleIsAdmin() Then
                StatusOK_toSubmit = True
            Else
                StatusOK_toSubmit = False
            End If
        Else
            If MyOrder(2) = ConfigStatus.Initiated Or MyOrder(2) = ConfigStatus.Quoted Then
                StatusOK_toSubmit = True
                If Not RoleIsCustomerCanSubmit() Then StatusOK_toSubmit = False
            Else
                StatusOK_toSubmit = False
            End If
        End If
        ' This customer check overrides everything above: an empty customer or the numbers "1",
        ' "3" or "10" always returns False.
        If tCust1.Text <> "" And tCust1.Text <> "1" And tCust1.Text <> "3" Then
            If tCust1.Text = "10" Then StatusOK_toSubmit = False
        Else
            StatusOK_toSubmit = False
        End If
    End Function

    ''' <summary>
    ''' Counts the filled slots on each side, then shows up to three panel names and moves the wall
    ''' label just past the last one. For example, with two left panels, lblL1 and lblL2 are shown
    ''' and lblLW moves to lblL3's position.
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

        Dim BL = 0, BR = 0
        For i = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then BL += 1
            If RightPanel(i) IsNot Nothing Then BR += 1
        Next

        ' Names are read from slots 0 to 2, so the count is only right if the panels fill the
        ' array from slot 0 without gaps.
        If BL > 0 Then
            lblLW.Location = lblL2.Location
            lblL1.Visible = True
            lblL1.Text = LeftPanel(0).pName
        End If
        If BL > 1 Then
            lblLW.Location = lblL3.Location
            lblL2.Visible = True
            lblL2.Text = LeftPanel(1).pName
        End If
        If BL > 2 Then
            lblLW.Location = lblPlumbDistL.Location
            lblL3.Visible = True
            lblL3.Text = LeftPanel(2).pName
        End If

        If BR > 0 Then
            lblRW.Location = lblR2.Location
            lblR1.Visible = True
            lblR1.Text = RightPanel(0).pName
        End If
        If BR > 1 Then
            lblRW.Location = lblR3.Location
            lblR2.Visible = True
            lblR2.Text = RightPanel(1).pName
        End If
        If BR > 2 Then
            lblRW.Location = lblPlumbDistR.Location
            lblR3.Visible = True
            lblR3.Text = RightPanel(2).pName
        End If

    End Sub

#Region " Help "
    Private Sub NORREVO_HelpIcon_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles NORREVO_HelpIcon.DoubleClick
        Dim link As String = url & "Documents/NORREVO_Info.png"
        openLink(link)
    End Sub

    Private Sub Door_HelpIcon_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DoorHelpIcon.DoubleClick
        Dim link As String = url & "Documents/Door_Opening.png"
        openLink(link)
    End Sub

    Private Sub labels_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles lblL1.MouseEnter,
    lblL2.MouseEnter, lblL3.MouseEnter, lblR1.MouseEnter, lblR2.MouseEnter, lblR3.MouseEnter,
    lblLW.MouseEnter, lblRW.MouseEnter, lblLev.MouseEnter
        ' sender is used late-bound; every label wired here has a Font property.
        sender.Font = hoverFont
    End Sub

    Private Sub labels_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles lblL1.MouseLeave,
    lblL2.MouseLeave, lblL3.MouseLeave, lblR1.MouseLeave, lblR2.MouseLeave, lblR3.MouseLeave,
    lblLW.MouseLeave, lblRW.MouseLeave, lblLev.MouseLeave
        sender.Font = plainFont
    End Sub

#End Region

End Class
