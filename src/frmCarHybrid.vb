' Configures one order on a form whose controls mirror shared module-level option variables. On
' load it fetches parts, grid prices, customer prices and hinges from the server and blanks the
' controls. On first show it either reopens an existing order by SerialNum (marking it active and
' reading its saved XML) or reserves a new serial and builds an empty order array. Display copies
' selections into the shared options and redraws the labels and preview, and the status checks use
' MyOrder(2) and the user's role to decide what may be edited or submitted. Closing saves when
' valid, releases the order and clears the shared data.
Partial Public Class frmCarHybrid
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' When False, closing neither saves nor calls dbConfigInactive; me_Shown sets it only when
    ''' MyOrder(80) holds a value at status 2, so that order is left untouched.
    ''' </summary>
    Dim logoutOnClose As Boolean = True

    Friend WithEvents ckFabDoor As CheckBox
    Friend WithEvents lblLev As Label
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
    Friend WithEvents Label12 As Label
    Friend WithEvents cmbDoor As ComboBox
    Friend WithEvents ck3Hinge As CheckBox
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

    Public Sub Display()
        ' The frmLoaded and Loading guard keeps resize events before Shown, and updates made while
        ' loading, from pushing half-set control values into the shared options.
        If frmLoaded And Not Loading Then
            ' IIf picks the plural, so a quantity of 1 shows "1 Unit" and 3 shows "3 Units".
            lblQty.Text = mPacific.UnitQty & " Unit" & IIf(mPacific.UnitQty > 1, "s", "")
            Me.ckNORREVO.Enabled = InStr(Me.cmbGlass.Text, "Shower Guard") = 0
            ' Shower Guard glass turns off NORREVO. The check is only cleared when the order can be
            ' maintained, so a locked order keeps its stored value.
            If OK_toMaintain And Not Me.ckNORREVO.Enabled Then Me.ckNORREVO.Checked = False
            ' The branch is the first two characters of the second customer box.
            branch = _Left(tCust2.Text, 2)
            optHDColor = Me.cmbColor.SelectedItem
            optGLColor = Me.cmbGlass.SelectedItem
            CarDoorOpt = cmbDoor.SelectedIndex
            Car3Hinges = Me.ck3Hinge.Checked

            AtlCurbOpt = cmbCurb.SelectedIndex

            optOptionTop = Me.cmbOptionTop.SelectedItem
            optOptionGL = Me.cmbOptionGL.SelectedItem
            optPanelInstallB = Me.cmbPanelInstallB.SelectedItem
            optPanelInstallW = Me.cmbPanelInstallW.SelectedItem

            optHandle = Me.cmbHandle.SelectedIndex
            optHandleLocation = IIf(Me.ckHandleLeft.Checked, iLoc.iLeft, iLoc.iRight)
            ' For a user-defined handle position the values flow the other way, from the shared
            ' variables into the edge, bottom and hole controls.
            If optHandlePosition = HandlePositions.User Then
                Me.txtPE.Text = optHandleEdge
                Me.txtPB.Text = optHandleBottom
                Me.cmbHole.SelectedItem = optHandleHole
            End If

            ' Only the add-panel button on the handle's side is enabled, so exactly one of the two
            ' is active at a time.
            Me.btnAddLeftPanel.Enabled = Me.ckHandleLeft.Checked
            Me.btnAddRightPanel.Enabled = Not Me.ckHandleLeft.Checked

            ' The clamp face choice matters only when the bottom or wall install method is "Panel
            ' Clamps (fab)".
            Dim clamp As Boolean = (optPanelInstallB = "Panel Clamps (fab)") Or (optPanelInstallW = "Panel Clamps (fab)")
            Me.lblFace.Visible = clamp
            Me.cmbFace.Visible = clamp
            ' Every branch of this test needs no bottom panel, plus either no wall panel or a top
            ' that is None or Sleeve, and there must be panels. Hiding the box also unchecks it,
            ' so overrideMounting cannot stay on from a hidden control.
            If ((atWall = PanelStyles.None AndAlso atBtm = PanelStyles.None) OrElse (atTop = PanelStyles.Sleeve AndAlso atBtm = PanelStyles.None) OrElse (atTop = PanelStyles.None AndAlso atBtm = PanelStyles.None)) AndAlso hasPanels() Then
                Me.ckTwoPoints.Visible = True
            Else
                Me.ckTwoPoints.Visible = False
                Me.ckTwoPoints.Checked = False
            End If
            overrideMounting = Me.ckTwoPoints.Checked

            ' Order slots 7/8 hold the creator and date, 9/10 the last maintainer and date, and
            ' 16/17 the orderer and date; a label is blanked when its data is absent.
            If MyOrder(7) IsNot Nothing Then
                Me.lblCrtdBy.Text = String.Format("Created By: {0} {1}", MyOrder(7), CDate_(MyOrder(8), dateFormat))
            Else
                Me.lblCrtdBy.Text = ""
            End If
            If MyOrder(9) IsNot Nothing Then
                Me.lblLstMntnBy.Text = String.Format("Maintained By: {0} {1}", MyOrder(9), CDate_(MyOrder(10), dateFormat))
            Else
                Me.lblLstMntnBy.Text = ""
            End If
            If mDataSQL.Ordered_Status Then
                Me.lblOrdBy.Text = String.Format("Ordered By: {0} {1}", MyOrder(16), CDate_(MyOrder(17), dateFormat))
            Else
                Me.lblOrdBy.Text = ""
            End If
            ' VB string comparison treats Nothing as "", so a fresh order from newOrder, whose
            ' slot 74 was never set, shows no conversion text.
            If MyOrder(74) <> "" Then  'Converted
                Me.lblConvert.Text = "Converted To: " & MyOrder(74)
            Else
                Me.lblConvert.Text = ""
            End If
            ' The preview image is read after my3d runs, so it reflects the option values set
            ' above.
            liveFeedback()
            ActivePanelDisplay()
            my3d()
            Me.PB1.Image = Camera.Bmp
        End If
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus to the next tab-stop control like Tab. Suppressing the key press stops
        ' the focused control from also handling Enter.
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub me_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Redraws on every resize; Display's guard makes resizes before the form is shown do
        ' nothing.
        Display()
    End Sub

    Private Sub me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor

        If inhouse Then
            'The app does not in-range check panel finish.  Whatever the user picks will be in-bounds
            Me.cmbColor.Items.Add("PC Matte Black")
        End If

        'supply assembler values from server
        mPacific.NS_Parts = dbNS_Parts()
        ' These shared lookups are set to Nothing again in me_FormClosing, so each opening of the
        ' form fetches them fresh.
        mHybrid.GridPrices = dbAtlanticGrid()
        custPrice = dbCustPrice()
        mPacific.hinges = dbHinges()
        ' Controls are blanked before Shown loads an order into them.
        loadDefaults()
    End Sub
    Private Sub me_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'Only first time on load
        frmLoaded = True
        Me.ssName.Text = MyUser(3)
        Me.ssRole.Text = Role_toString(MyUser(4))
        Me.ssEmail.Text = MyUser(6)
        Me.ssLocation.Text = MyUser(5)
        ' A positive SerialNum set before opening means reopen that order; zero means start a new
        ' one.
        If SerialNum > 0 Then
            Me.ssSerial.Text = SerialNum
            Dim configBin As String = tmpPath & SerialNum.ToString & ".xml"
            MyOrder = dbConfig(SerialNum)
            ' Status 2 with a value in slot 80 shows that value, then closes with logoutOnClose
            ' off, skipping both save and release.
            If MyOrder(80) <> "" And MyOrder(2) = 2 Then
                Dim msg As String = String.Format("{0} is in this configuration{1}{2}OK - Close this config", MyOrder(80), vbCrLf, vbCrLf)
                If MsgBox(msg, MsgBoxStyle.OkOnly) = MsgBoxResult.Ok Then
                    logoutOnClose = False
                    Me.Close()
                    Exit Sub
                End If
            End If
            Call dbConfigActive(SerialNum)    'Set session_ID and session_date
            customer = dbCustomer(MyOrder(4))
            ' The saved configuration is read from tmpPath plus the serial plus ".xml".
            CarHybridConfigOpen(configBin)
            Me.tCust1.Text = MyOrder(4)
            Me.tLoc.Text = MyOrder(3)
            Me.tPO.Text = MyOrder(5)
            Me.tBuilder.Text = MyOrder(6)
            Display()
            StatusOK_toMaintain()
            If MyOrder(18) <> "" Then MsgBox(MyOrder(18), MsgBoxStyle.Information, "ATTENTION: Order Notes")
        Else  'need to get a serial number and create new order
            ' The new-order path allows maintenance without a status check; the status label's Tag
            ' is set to "new".
            Call dbNextSerial()
            MyOrder = newOrder(SerialNum)
            ssSerial.Text = SerialNum
            ssSerial.Tag = "new"
            OK_toMaintain = True
        End If
        If inhouse Then
            ' In-house users with no customer yet pick one and then confirm the NORREVO choice.
            If tCust1.Text = "" Then
                ' The NORREVO check is copied into the dialog and back out of it. The dialog is then
                ' disposed, so each use starts fresh.
                selectCustomer() : frmNORREVO.ckNORREVO.Checked = ckNORREVO.Checked : frmNORREVO.ShowDialog() : ckNORREVO.Checked = frmNORREVO.ckNORREVO.Checked : frmNORREVO.Dispose()
            Else
                customer = dbCustomer(tCust1.Text)
            End If
        Else
            Me.ckFabDoor.Visible = False
            Me.mnuToDirect.Visible = False
            Me.mnuCustomer.Visible = False
            Me.btnLabel.Visible = False
            ' Outside users are fixed to their own customer and location from MyUser(7) and
            ' MyUser(5), and these fields are locked.
            Me.tCust1.Text = MyUser(7)
            Me.tCust1.Enabled = False
            Me.tLoc.Text = MyUser(5)
            Me.tLoc.Enabled = False
            If tCust1.Text <> "" Then
                customer = dbCustomer(tCust1.Text)
            End If
            Me.lblMultiplier.Visible = RoleIsCustomer()
            Me.txtMultiplier.Visible = RoleIsCustomer()
            ' For net-pricing customers a multiplier of "1" is shown as blank.
            If RoleIsCustomerNet() And Me.txtMultiplier.Text = "1" Then Me.txtMultiplier.Text = ""
        End If

        AdjustCustomerPricesToList(customer(10))
        Me.mnuAttach.Text = String.Format("Attachments({0})", dbAttachCount(SerialNum))
        ' Customer and location are written back because selectCustomer or the user's profile may
        ' have changed them after the order was read.
        MyOrder(4) = tCust1.Text
        MyOrder(3) = tLoc.Text
        Me.mnuDefaults.Visible = ProgrammerMe()
        Me.mnuSubmit.Enabled = StatusOK_toSubmit()
        Call setForm_OK_toMaintain()
        Display()

        Project = dbProject(SerialNum)
        If Project(0) <> "" Then 'order is a project
            Me.mnuSubmit.Enabled = False
            Me.mnuToDirect.Enabled = False
            ' And binds tighter than Or, so this means an admin, or a CSR whose MyUser(23) is "1".
            If RoleIsAdmin() Or RoleIsCSR() And MyUser(23) = "1" Then  'Opertunity to get a quote
                Me.btnQuote.Enabled = True
                Me.btnProject.Visible = True
                ShowProjectDetail()
            End If
        End If
    End Sub
    Private Sub loadDefaults()

        Me.ckNORREVO.Checked = optNORREVO
        Me.cmbColor.SelectedIndex = -1
        Me.cmbGlass.SelectedIndex = -1
        Me.cmbDoor.SelectedIndex = -1

        Me.cmbOptionTop.SelectedIndex = -1
        Me.cmbCurb.SelectedIndex = -1
        Me.cmbOptionGL.Text = optOptionGL
        'for now don't offer the user a choice
        Me.cmbOptionGL.Enabled = False
        Me.cmbPanelInstallB.SelectedIndex = -1
        Me.cmbPanelInstallW.SelectedIndex = -1

        Me.cmbFace.SelectedIndex = HngFace - 1
        Me.cmbHandle.SelectedIndex = CType(optHandle, Integer)

        Me.txtTotal.Text = "0"
        Me.txtUH.Text = Me.txtDH.Text
        Me.ckHandleLeft.Checked = False
        Me.lblLW.Text = "Plumb"
        Me.lblRW.Text = "Plumb"

    End Sub

    Private Sub me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' With errors the user chooses between staying and closing unsaved. Choosing Yes skips the
        ' save, but the order is still released below.
        If hasErrors(False) Then
            If MsgBox("Close Without Saving", MsgBoxStyle.YesNo, "Car-Hybrid Series") = MsgBoxResult.No Then
                e.Cancel = True  'also cancels changes in notes window, but gives user chance to change configuration to OK
                Exit Sub
            End If
        Else
            If logoutOnClose Then Call saveThis(False)
        End If
        'in any case SerialNum has to get cleared and Orders set to Inactive
        If logoutOnClose Then Call dbConfigInactive(SerialNum)
        ' Clearing SerialNum makes the next Shown create a new order instead of reopening this
        ' one.
        SerialNum = 0    'This value is checked at Form load
        CarHybridReset()

        mPacific.NS_Parts = Nothing
        mHybrid.GridPrices = Nothing
        mPacific.hinges = Nothing
        custPrice = Nothing
        frmLoaded = False
        Loading = False
    End Sub
    Private Function newOrder(ByVal serial As String) As String()
        ' Slots run 0 to 86. Only serial, customer, location, status and four text slots are set;
        ' the rest stay Nothing.
        Dim TheOrder(86) As String

        TheOrder(0) = serial
        TheOrder(4) = Me.tCust1.Text
        TheOrder(3) = Me.tLoc.Text
        ' Status 1 (Design) is the status StatusOK_toMaintain always allows to be edited.
        TheOrder(2) = CStr(1)  'Design
        TheOrder(5) = ""
        TheOrder(6) = ""
        TheOrder(15) = ""
        TheOrder(18) = ""

        Return TheOrder
    End Function
    Private Sub setForm_OK_toMaintain()
        Me.btnSave.Enabled = OK_toMaintain
        Me.pnlSizes.Enabled = OK_toMaintain
        Me.pnlOptions.Enabled = OK_toMaintain
        Me.mnuCustomer.Enabled = OK_toMaintain
        Me.mnuDefaults.Enabled = OK_toMaintain
        Me.mnuOptions.Enabled = OK_toMaintain
        Me.mnuSettings.Enabled = OK_toMaintain
        Me.mnuDeductions.Enabled = OK_toMaintain
        Me.btnMailQuote.Enabled = OK_toMaintain
        Me.btnDefault.Enabled = OK_toMaintain
        ' The fab-door check follows the submit rule, not the maintain flag.
        Me.ckFabDoor.Enabled = OK_toSubmit()
        Me.btnQuote.Enabled = OK_toMaintain
        ' On a locked order the quote button still comes back on when no quote is attached, so one
        ' can still be produced.
        If Not Me.btnQuote.Enabled And Not quoteAttached(SerialNum) Then Me.btnQuote.Enabled = True
    End Sub
    Private Sub StatusOK_toMaintain()
        Me.ssStatus.Text = Status_toString(MyOrder(2), MyOrder(68))  'MyOrder(68) indicates active (In Active Order Board) conversion
        'For admin, allow status update, unless order has been placed
        'Production can't change status withing the app
        If RoleIsProduction() Then
            OK_toMaintain = False
            Me.btnNew.Enabled = False 'production can't start a quote before status guard is released
            Me.mnuNew.Visible = False
            Me.mnuToDirect.Visible = False
        ElseIf MyOrder(2) = 1 OrElse allowChangeAfterOrder() Then  'Design
            OK_toMaintain = True
        ElseIf MyOrder(2) = 8 And RoleIsAdmin() Then 'admin
            OK_toMaintain = True
        Else
            OK_toMaintain = False
            Call MsgBox("This configuration is not in a status that can be maintained" & vbCrLf _
                        & "However, you may create a new configuration from this instance", MsgBoxStyle.Information)
            'allow for revise quote by date
            If MyOrder(2) = 4 Then  'Quote
                If RoleIsAdmin() Or RoleIsCSR() And MyUser(21) = "1" Then
                    Me.btnReviseDate.Visible = True
                End If
            End If
        End If
        Call setForm_OK_toMaintain()
    End Sub
    Private Function StatusOK_toSubmit() As Boolean
        Me.ssStatus.Text = Status_toString(MyOrder(2), MyOrder(68))  'MyOrder(68) indicates active (In Active Order Board) conversion
        'Return true or false meaning OK to enable the submit button
        'For admin, allow status update, unless order has been placed
        'For WIP, the project has to be complete, OK to always Submit
        Dim OK_toSubmit_ As Boolean
        ' In-house users may submit when OK_toSubmit allows it, or when an admin holds a status 8
        ' order. Outside users need status 1 or 10 and a role that can submit.
        If inhouse Then
            If OK_toSubmit() Then
                OK_toSubmit_ = True
            ElseIf MyOrder(2) = 8 And RoleIsAdmin() Then  'Admin
                OK_toSubmit_ = True
            Else
                OK_toSubmit_ = False
            End If
        Else
            If MyOrder(2) = 1 Or MyOrder(2) = 10 Then  'Design or Customer
                OK_toSubmit_ = True
                If Not RoleIsCustomerCanSubmit() Then OK_toSubmit_ = False
            Else
                OK_toSubmit_ = False
            End If
        End If
        ' Whatever the status, an empty customer or the codes "1", "3" and "10" disable submit.
        If (tCust1.Text = "" OrElse tCust1.Text = "1" OrElse tCust1.Text = "3") OrElse tCust1.Text = "10" Then OK_toSubmit_ = False
        Return OK_toSubmit_
    End Function
End Class
