' Drives a sliding-door order screen: Display copies the selected options into shared module
' state, derives the fixed-panel width and an egress estimate, enables notch and extra controls
' from which panel slots are filled, then refreshes the feedback, panel and 3D views. Load applies
' developer settings, caches part and price data and loads defaults. Shown either opens an
' existing order by serial number or starts a new one, then fills customer fields by in-house or
' external role. Display does nothing until Shown sets frmLoaded, so Resize and other early calls
' return without effect.
Imports SpeedGauge
Imports QE_Creator.mGlobal

Partial Public Class frmEuroGlide
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ckDam As System.Windows.Forms.CheckBox
    Friend WithEvents lblNchExtra As System.Windows.Forms.Label
    Friend WithEvents lblNchFixed As System.Windows.Forms.Label
    Friend WithEvents lblCenter As System.Windows.Forms.Label
    Friend WithEvents lblSplit As System.Windows.Forms.Label
    Friend WithEvents lblMax As System.Windows.Forms.Label
    Friend WithEvents lblEgress As System.Windows.Forms.Label
    Friend WithEvents lblExtra As System.Windows.Forms.Label
    Friend WithEvents lblFixed As System.Windows.Forms.Label
    Friend WithEvents mnuAddHardwareEuro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ckApplyFace As System.Windows.Forms.CheckBox
    Friend WithEvents cmbFace As System.Windows.Forms.ComboBox
    Friend WithEvents lblFace As System.Windows.Forms.Label
    Friend WithEvents ckBulb As System.Windows.Forms.CheckBox
    Friend WithEvents ckLAngle As System.Windows.Forms.CheckBox
    Friend WithEvents btnTransaction As System.Windows.Forms.Button
    Friend WithEvents lblConvert As System.Windows.Forms.Label
    Friend WithEvents Status1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ssSerial As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssRole As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssEmail As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssLocation As System.Windows.Forms.ToolStripStatusLabel

#Region " Display & Functions  "

    Public Sub Display()
        If frmLoaded And Not Loading Then
            ' Pluralises the count: a quantity of 1 gives "1 Unit" and 3 gives "3 Units".
            lblQty.Text = mPacific.UnitQty & " Unit" & IIf(mPacific.UnitQty > 1, "s", "")

            ' NORREVO cannot be picked for Shower Guard glass. It is cleared only when the order can
            ' be maintained.
            ckNORREVO.Enabled = InStr(cmbGlass.Text, "Shower Guard") = 0
            If OK_toMaintain And Not ckNORREVO.Enabled Then ckNORREVO.Checked = False

            ' The branch is taken from the first two characters of the second customer field.
            branch = _Left(tCust2.Text, 2)
            mPacific.optHDColor = cmbColor.SelectedItem
            mPacific.optGLColor = cmbGlass.SelectedItem
            mEuroGlide.euroGColorOpt = cmbColor.SelectedIndex
            mEuroGlide.euroGGlassOpt = cmbGlass.SelectedIndex
            mEuroGlide.euroGOpt = CType(cmbDoor.SelectedIndex, mEuroGlide.euroGOpts)
            mEuroGlide.applyFace = ckApplyFace.Checked
            mEuroGlide.euroBTB = CType(cmbBarL.SelectedIndex, mGulf.BP_Tbar)
            ' The bulb option is forced on at every display, whatever the user set.
            ckBulb.Checked = True

            ' Attempt to auto add cp if needed
            Dim tmp As Single
            ' Derives the fixed width from the total, door and extra widths. With total 60, door
            ' 30 and no extra it is 60-30+2 = 32; with extra 10 it is 60-30+2-(10-2) = 24.
            tmp = dbl(txtTotal.Text) - dbl(txtDW.Text) + 2 - IIf(dbl(txtExtra.Text) > 0, dbl(txtExtra.Text) - 2, 0)
            ' The fixed width is kept only when it and the door width both exceed 4; otherwise it
            ' is zeroed.
            If tmp > 4 And dbl(txtDW.Text) > 4 Then txtFixed.Text = tmp Else txtFixed.Text = 0

            mPacific.optPanelInstallB = cmbPanelInstallB.SelectedItem
            mPacific.optPanelInstallW = cmbPanelInstallW.SelectedItem
            mPacific.optHandleLocation = CType(IIf(ckHandleLeft.Checked, m3dPanel.iLoc.iLeft, m3dPanel.iLoc.iRight), m3dPanel.iLoc)

            ' Each audit label is blanked when its order field is empty, so stale text from a
            ' previous order does not remain.
            If MyOrder(7) IsNot Nothing Then lblCrtdBy.Text = String.Format("Created By: {0} {1}", MyOrder(7), CDate_(MyOrder(8), dateFormat)) Else lblCrtdBy.Text = ""
            If MyOrder(9) IsNot Nothing Then lblLstMntnBy.Text = String.Format("Maintained By: {0} {1}", MyOrder(9), CDate_(MyOrder(10), dateFormat)) Else lblLstMntnBy.Text = ""
            If Ordered_Status() Then lblOrdBy.Text = String.Format("Ordered By: {0} {1}", MyOrder(16), CDate_(MyOrder(17), dateFormat)) Else lblOrdBy.Text = ""
            If MyOrder(74) <> "" Then lblConvert.Text = "Converted To: " & MyOrder(74) Else lblConvert.Text = ""

            ' With no extra width, the extra notch values reset to zero and Level/Plumb. The
            ' enabled state set in this block is reassigned below from the panel slots, so that
            ' later rule decides it.
            If dbl(txtExtra.Text) = 0 Then
                egExtraSeat = 0
                egExtraRise = 0
                egExtraSeatLev = "Level"
                egExtraRisePlm = "Plumb"
                lblNchExtra.Enabled = False
            Else
                lblNchExtra.Enabled = True
            End If

            ' Must follow the fixed-width step above, because egress reads txtFixed.
            egress()
            ' The handle side can change only while both panel slots are empty.
            ckHandleLeft.Enabled = (LeftPanel(0) Is Nothing And RightPanel(0) Is Nothing)
            ' With the handle on the left, the fixed controls depend on the right slot being empty
            ' and the extra controls on the left slot; a right handle swaps the slots.
            lblNchFixed.Enabled = (ckHandleLeft.Checked And RightPanel(0) Is Nothing) _
                Or (Not ckHandleLeft.Checked And LeftPanel(0) Is Nothing)
            lblNchExtra.Enabled = (ckHandleLeft.Checked And LeftPanel(0) Is Nothing) _
                Or (Not ckHandleLeft.Checked And RightPanel(0) Is Nothing)
            txtExtra.Enabled = (ckHandleLeft.Checked And LeftPanel(0) Is Nothing) _
                Or (Not ckHandleLeft.Checked And RightPanel(0) Is Nothing)
            lblCenter.Enabled = (ckHandleLeft.Checked And LeftPanel(0) Is Nothing) _
                Or (Not ckHandleLeft.Checked And RightPanel(0) Is Nothing)

            ' The hinge-face picker is shown only when either install choice is fabricated panel
            ' clamps.
            Dim tmpClamp As Boolean = (mPacific.optPanelInstallB = "Panel Clamps (fab)") Or (mPacific.optPanelInstallW = "Panel Clamps (fab)")
            lblFace.Visible = tmpClamp
            cmbFace.Visible = tmpClamp
            ' Combo index 0 maps to enum value 1; with no selection (-1) the value becomes 0.
            mPacific.HngFace = CType(cmbFace.SelectedIndex + 1, mShowerUnit.HingeFaces)

            liveFeedback()
            ActivePanelDisplay()
            my3d()

            ' Taken from Camera.Bmp only after the feedback, panel and 3D calls above have run.
            PB1.Image = Camera.Bmp
        End If
    End Sub
    ''' <summary>
    ''' Estimates egress and shows it in red below 22. It is hidden when the estimate is 2 or less.
    ''' </summary>
    Private Sub egress()
        Dim tmp As String = ""
        ' If the fixed panel plus the bar's interference fits within the door width, egress is
        ' total minus extra minus door. Example: fixed 20 with interference 2 fits a 30 door, so
        ' total 60 gives 60-0-30 = 30, shown in black. Otherwise it is the door width less one
        ' overlap, the interference, and a second overlap when there is an extra panel.
        If dbl(txtFixed.Text) + cpInterference() <= dbl(txtDW.Text) Then
            tmp = dbl(txtTotal.Text) - dbl(txtExtra.Text) - dbl(txtDW.Text)
        Else : tmp = dbl(txtDW.Text) - doorLap - cpInterference() - IIf(dbl(txtExtra.Text) > 0, doorLap, 0)
        End If

        If CDbl(tmp) > 2 Then
            lblEgress.Text = "Estimated egress : " & Frac(tmp)
            lblEgress.ForeColor = IIf(CDbl(tmp) < 22, Color.Red, Color.Black)
        Else : lblEgress.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Five bar types return 0 and every other type returns 2. The Integer is widened to Double for
    ''' the width arithmetic in egress.
    ''' </summary>
    Private Function cpInterference() As Double
        Dim interference As Integer = 2
        If mEuroGlide.euroBTB = mGulf.BP_Tbar.Puck_2 Then interference = 0
        If mEuroGlide.euroBTB = mGulf.BP_Tbar.custKnob Then interference = 0
        If mEuroGlide.euroBTB = mGulf.BP_Tbar.custTbar Then interference = 0
        If mEuroGlide.euroBTB = mGulf.BP_Tbar.TB24 Then interference = 0
        If mEuroGlide.euroBTB = mGulf.BP_Tbar.TB18 Then interference = 0
        Return interference
    End Function
#End Region

#Region " Form Events  "
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus to the next tab stop, wrapping at the end. Suppressing the keypress
        ' stops the focused control from also handling Enter.
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmEuroGlide_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Display()
    End Sub

    Private Sub frmEuroGlide_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If mDataSQL.Dev Then Me.BackColor = mDataSQL.DevColor
        ' For programmers, the first blank colour entry is removed and "Satin Brass" is added.
        If mDataSQL.Programmer Then cmbColor.Items.Remove("")
        If mDataSQL.Programmer Then cmbColor.Items.Add("Satin Brass")
        NS_Parts = mDataSQL.dbNS_Parts
        custPrice = mDataSQL.dbCustPrice
        ' Runs after the part and price tables are cached above.
        loadDefaults()
    End Sub

    Private Sub frmEuroGlide_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Set first so the Display calls below are no longer skipped.
        frmLoaded = True
        ssName.Text = MyUser(3)
        ssRole.Text = Role_toString(MyUser(4))
        ssEmail.Text = MyUser(6)
        ssLocation.Text = MyUser(5)

        Dim MyFileName As String
        If SerialNum > 0 Then
            ssSerial.Text = SerialNum
            MyFileName = tmpPath & SerialNum.ToString & ".xml"
            MyOrder = dbConfig(SerialNum)
            ' if config is open show prompt and quit
            If MyOrder(80) <> "" And MyOrder(2) = 2 Then
                Dim msg As String = String.Format("{0} is in this configuration{1}{2}OK - Close this config", MyOrder(80), vbCrLf, vbCrLf)
                If MsgBox(msg, vbOKOnly) = vbOK Then
                    logoutOnClose = False
                    Me.Close()
                    Exit Sub
                End If
            End If
            ' Set the config as opened
            dbConfigActive(SerialNum)
            customer = dbCustomer(MyOrder(4))
            EuroGlideConfigOpen(MyFileName)
            ' Captured after the saved file has been loaded, so it holds the stored door height.
            oldHeight = txtDH.Text
            tCust1.Text = MyOrder(4)
            tLoc.Text = MyOrder(3)
            tPO.Text = MyOrder(5)
            tBuilder.Text = MyOrder(6)

            Display()
            StatusOK_toMaintain()
            If MyOrder(18) <> "" Then MsgBox(MyOrder(18), vbOKOnly + vbInformation, "ATTENTION: Order Notes")
        Else
            ' A new order takes the next serial, gets a blank record, and is tagged "new" on the
            ' status label.
            dbNextSerial()
            MyOrder = newOrder(SerialNum)
            ssSerial.Text = SerialNum
            ssSerial.Tag = "new"
            OK_toMaintain = True
        End If
        If inhouse Then
            If tCust1.Text = "" Then
                selectCustomer()
                ' The NORREVO choice is round-tripped through the dialog, which is disposed after its
                ' value is read.
                frmNORREVO.ckNORREVO.Checked = ckNORREVO.Checked
                frmNORREVO.ShowDialog()
                ckNORREVO.Checked = frmNORREVO.ckNORREVO.Checked
                frmNORREVO.Dispose()
            Else
                customer = mDataSQL.dbCustomer(tCust1.Text)
            End If
        Else
            ' External users lose the in-house-only menus and buttons, and their customer and
            ' location are fixed from their own user record.
            ckFabDoor.Visible = False
            mnuToDirect.Visible = False
            mnuCustomer.Visible = False
            btnLabel.Visible = False
            tCust1.Text = MyUser(7)
            tCust1.Enabled = False
            tLoc.Text = MyUser(5)
            tLoc.Enabled = False
            If tCust1.Text <> "" Then customer = mDataSQL.dbCustomer(tCust1.Text)
            lblMultiplier.Visible = mDataSQL.RoleIsCustomer
            txtMultiplier.Visible = mDataSQL.RoleIsCustomer
            ' For net-priced customers, a multiplier of "1" is shown as blank.
            If (mDataSQL.RoleIsCustomerNet()) And txtMultiplier.Text = "1" Then txtMultiplier.Text = ""
        End If

        AdjustCustomerPricesToList(CSng(customer(10)))
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
        ' Writes the customer and location back after the role branch above may have changed them.
        MyOrder(4) = tCust1.Text
        MyOrder(3) = tLoc.Text
        mnuDefaults.Visible = mDataSQL.ProgrammerMe()
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        Display()

        Project = dbProject(SerialNum)
        ' A linked project blocks submitting and direct conversion. And binds tighter than Or, so
        ' an admin always gets the quote and project controls, while a CSR also needs user field
        ' 23 to equal "1".
        If Project(0) <> "" Then
            mnuSubmit.Enabled = False
            mnuToDirect.Enabled = False
            If RoleIsAdmin Or RoleIsCSR And MyUser(23) = "1" Then
                btnQuote.Enabled = True
                btnProject.Visible = True
                ShowProjectDetail()
            End If
        End If
    End Sub

#End Region

End Class
