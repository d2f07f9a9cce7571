' Drives a Windows form for quoting and maintaining one configured unit, keyed by the shared
' SerialNum, reading and writing shared state (MyOrder, customer, OK_toMaintain, the Gul* option
' values) that other modules also use. On Load it fetches lookup tables and resets controls. On
' Shown it either opens an existing configuration from the database, marking it in use, or starts
' a new one, then applies role, customer and status rules to decide what is editable. Display is
' the single refresh path, called from Shown and Resize, and it does nothing until Shown has set
' frmLoaded. Closing saves (unless an entry error is accepted), releases the configuration and
' clears the shared state.
Partial Public Class frmGulf
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbHoleR As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblOrdBy As System.Windows.Forms.Label
    Friend WithEvents lblLstMntnBy As System.Windows.Forms.Label
    Friend WithEvents lblCrtdBy As System.Windows.Forms.Label
    Friend WithEvents pbVill As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblQty As System.Windows.Forms.Label
    Friend WithEvents btnProject As System.Windows.Forms.Button
    Friend WithEvents btnTransaction As System.Windows.Forms.Button
    Friend WithEvents lblConvert As System.Windows.Forms.Label
    Friend WithEvents Status1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ssSerial As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssRole As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssEmail As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssLocation As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Cleared only when the concurrency check in Shown closes the form, so FormClosing then skips
    ''' both saveThis and dbConfigInactive for a configuration this user never opened.
    ''' </summary>
    Dim logoutOnClose As Boolean = True

    Sub Display()
        ' Resize fires before Shown, so this guard makes early calls no-ops until Shown sets
        ' frmLoaded; Loading lets callers suppress refreshes while they set many controls.
        If frmLoaded = True And Loading = False Then
            ' Pluralises by count: UnitQty 1 gives "1 Unit", 3 gives "3 Units".
            lblQty.Text = CStr(UnitQty & " Unit") & IIf(UnitQty > 1, "s", "")

            'decide to show the NORREVO checkbox
            'enable/disable the NORREVO checkbox
            'does the glass type (selected) allow for NORREVO?
            ckNORREVO.Enabled = InStr(cmbGlass.Text, "Shower Guard") = False
            'does this user/role have rights to see the checkbox ckNORREVO.Enabled and do they have rights to edit?
            If OK_toMaintain = True And ckNORREVO.Enabled = False Then ckNORREVO.Checked = False

            branch = _Left(tCust2.Text, 2)

            'set option color for gulf series glass
            optHDColor = cmbColor.SelectedItem
            optGLColor = cmbGlass.SelectedItem

            ' Display pushes the combo selections back into the shared option values on every
            ' refresh, so other modules always read what the form currently shows.
            GulColorOpt = cmbColor.SelectedIndex
            GulGlassOpt = cmbGlass.SelectedIndex

            GulDoorOpt = cmbDoor.SelectedIndex

            ' set the display of result vars for the options

            GulTBL = cmbBarL.SelectedIndex
            GulTBR = cmbBarR.SelectedIndex

            optHandleLocation = IIf(ckHandleLeft.Checked, iLoc.iLeft, iLoc.iRight)

            ' The Integer index is converted to Boolean, so index 0 hides the pull panel and any
            ' other value, including -1 for no selection, shows it.
            pnlPull.Visible = GulDoorOpt
            ckButtGlaze.Visible = ProgrammerMe()

            GulButtGlazed = ckButtGlaze.Checked

            'Display Created & Maintaines
            If Not MyOrder(7) Is Nothing Then lblCrtdBy.Text = $"Created By: {MyOrder(7)} {CDate_(MyOrder(8), dateFormat)}" Else lblCrtdBy.Text = ""
            ' Nothing compared with "" is True in VB string comparison, so slots left unset by
            ' newOrder simply blank these labels.
            If Not MyOrder(9) Is Nothing Then lblLstMntnBy.Text = $"Maintained By: {MyOrder(9)} {CDate_(MyOrder(10), dateFormat)}" Else lblLstMntnBy.Text = ""
            If Ordered_Status() Then lblOrdBy.Text = $"Ordered By: {MyOrder(16)} {CDate_(MyOrder(17), dateFormat)}" Else lblOrdBy.Text = ""

            If MyOrder(74) <> "" Then lblConvert.Text = "Converted To: " & MyOrder(74) Else lblConvert.Text = ""

            ' Image is assigned only after liveFeedback, ActivePanelDisplay and my3d have run.
            liveFeedback()
            ActivePanelDisplay()
            my3d()

            PB1.Image = Camera.Bmp


        End If
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Moves forward through tab-stop controls including nested ones without wrapping, so
            ' Enter on the last control leaves focus where it is; suppressing the key press keeps
            ' Enter from also reaching the control.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmGulf_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Call Display()
    End Sub

    ''' <summary>
    ''' Load runs before Shown, so lookup tables exist before any configuration is opened or priced.
    ''' </summary>
    Private Sub frmGulf_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor
        ' Added before loadDefaults so the extra colour is present when the combo is reset.
        If inhouse Then cmbColor.Items.Add("PC Matte Black")
        NS_Parts = dbNS_Parts()
        GridPrices = dbAtlanticGrid()
        custPrice = dbCustPrice() ' from DataSQLmodule
        Call loadDefaults()
    End Sub

    Private Sub frmGulf_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        frmLoaded = True

        ssName.Text = MyUser(3)
        ssRole.Text = Role_toString(MyUser(4))
        ssEmail.Text = MyUser(6)
        ssLocation.Text = MyUser(5)

        ' A positive SerialNum means an existing configuration; FormClosing resets it to 0 so the
        ' next open of the form takes the new-configuration branch unless a caller sets it again.
        If SerialNum > 0 Then
            ssSerial.Text = SerialNum
            Dim PC_File = tmpPath & SerialNum.ToString & ".xml"
            'The file is retrieved from the database and gets written to temp working directory
            'retrieve the existing configuration from database
            MyOrder = dbConfig(SerialNum)
            ' Status 2 with a name in slot 80 means another user holds this configuration; the
            ' message box has only an OK button, so the form always closes and Return skips
            ' everything below.
            If MyOrder(80) <> "" And MyOrder(2) = 2 Then '2 = Maintain Quote 
                Dim st = $"{MyOrder(80)} is in this configuration{vbCrLf}{vbCrLf}OK - Close this config" 'concurrency 
                If MsgBox(st) = MsgBoxResult.Ok Then logoutOnClose = False : Me.Close() : Return
            End If
            'mark it as inUse by this user, so others cannot open the file while it is being used by someone else
            dbConfigActive(SerialNum)
            customer = dbCustomer(MyOrder(4))
            GulfConfigOpen(PC_File)
            ' A stored "1" in slot 42 forces the fabricated-door box on even if the opened file
            ' left it clear.
            If MyOrder(42) = "1" And ckFabDoor.Checked = False Then ckFabDoor.Checked = True

            ' Captured after GulfConfigOpen so it holds the height loaded from the file.
            oldHeight = txtDH.Text

            'collect the tool-strip items
            tCust1.Text = MyOrder(4) '1st box - +Order And customer number
            tLoc.Text = MyOrder(3) 'LOCATION
            tPO.Text = MyOrder(5)    'PO
            tBuilder.Text = MyOrder(6)    'BUILDER = room where product is located

            Call Display()    'show it all
            'display status
            StatusOK_toMaintain()

            If MyOrder(18) <> "" Then MsgBox(MyOrder(18), MsgBoxStyle.Information, "ATTENTION: Order Notes")

        Else

            'NEW CONFIGURATION
            'get the next configuration serial number
            dbNextSerial()

            ' tCust1 and tLoc may still be empty here; their final values are copied into MyOrder
            ' after customer selection further down.
            MyOrder = newOrder(SerialNum)

            ' Updates the form to contain the serial number.
            ssSerial.Text = SerialNum
            ssSerial.Tag = "new"
            OK_toMaintain = True
        End If

        If inhouse Then
            If tCust1.Text = "" Then
                'customer required to begin quote
                selectCustomer()
                ' The default button is No, so an accidental Enter does not mark the product as
                ' Palm Hollow. When it is Palm Hollow, the NORREVO prompt is skipped.
                If customer(16) = "1" Then theVill = MessageBox.Show("Is this a Palm Hollow specified and contracted product?", "Palm Hollow", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes
                ' theVill is assigned only when the prompt is shown, so otherwise it keeps its
                ' prior value. The dialog is seeded with the current check state, shown modally,
                ' read back, then disposed.
                If Not theVill Then
                    frmNORREVO.ckNORREVO.Checked = ckNORREVO.Checked
                    frmNORREVO.ShowDialog()
                    ckNORREVO.Checked = frmNORREVO.ckNORREVO.Checked
                    frmNORREVO.Dispose()
                End If
            Else
                ' An existing in-house configuration reloads the customer from the number already
                ' in the box.
                customer = dbCustomer(tCust1.Text)
            End If
        Else
            ' Customer users get their own customer and location from MyUser and cannot change
            ' them.
            ckFabDoor.Visible = False
            mnuToDirect.Visible = False
            mnuCustomer.Visible = False
            btnLabel.Visible = False
            tCust1.Text = MyUser(7)
            tCust1.Enabled = False
            tLoc.Text = MyUser(5)
            tLoc.Enabled = False
            If tCust1.Text <> "" Then customer = dbCustomer(tCust1.Text)
            ' The contracted-product prompt is asked only for a new configuration.
            If ssSerial.Tag = "new" And customer(16) = "1" Then theVill = MessageBox.Show("Is this a Palm Hollow specified and contracted product?", "Palm Hollow", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes
            If Not theVill Then
                lblMultiplier.Visible = RoleIsCustomer()
                txtMultiplier.Visible = RoleIsCustomer()
                ' For net-priced customers a multiplier of exactly "1" is shown as blank.
                If RoleIsCustomerNet() And txtMultiplier.Text = "1" Then txtMultiplier.Text = ""
            End If
        End If
        'Updates the customer Pricing to list
        AdjustCustomerPricesToList(customer(9))

        mnuAttach.Text = "Attachments(" + dbAttachCount(SerialNum) + ")"

        ' Written back after the customer branches so a new order records the customer and
        ' location chosen above.
        MyOrder(4) = tCust1.Text
        MyOrder(3) = tLoc.Text

        'specialized menu
        mnuDefaults.Visible = ProgrammerMe()

        ' Order matters: gulfLockDownForVillages runs after setForm_OK_toMaintain so its disabling
        ' of mnuCustomer and tCust1 is not re-enabled.
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        If theVill Then gulfLockDownForVillages()

        Call Display()

        'is there a project/order for this configuration
        Project = dbProject(SerialNum)
        ' A non-empty project number blocks submitting or converting to direct; project detail is
        ' shown only to admins, or to CSRs whose MyUser slot 23 is "1" (And binds tighter than
        ' Or).
        If Project(0) <> "" Then
            'the project is already paid for and submitted to production
            mnuSubmit.Enabled = False
            mnuToDirect.Enabled = False ' can't turn this order into a direct order
            If RoleIsAdmin() Or RoleIsCSR() And MyUser(23) = "1" Then
                btnQuote.Enabled = True ' do allow them to see TRANSACTION
                btnProject.Visible = True   ' noOrder btn
                ShowProjectDetail()
            End If

        End If

    End Sub


    ''' <summary>
    ''' Colour, glass and door start unselected, while the bar and butt-glaze settings are restored
    ''' from the shared values that Display writes back.
    ''' </summary>
    Private Sub loadDefaults()
        ' load economic defaults
        ckNORREVO.Checked = optNORREVO
        cmbColor.SelectedIndex = -1
        cmbGlass.SelectedIndex = -1
        cmbDoor.SelectedIndex = -1
        cmbBarL.SelectedIndex = GulTBL
        cmbBarR.SelectedIndex = GulTBR

        ckButtGlaze.Checked = GulButtGlazed

        txtTotal.Text = "0"

        ckHandleLeft.Checked = False
        lblLW.Text = "Plumb"
        lblRW.Text = "Plumb"

    End Sub

    Private Sub frmGulf_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' With entry errors the user chooses between closing unsaved and cancelling; without
        ' errors the configuration is saved silently.
        If hasErrors(False) Then ' Returns True if an entry error found
            If MsgBox("Close Without Saving", vbYesNo, "Gulf Series") = vbNo Then
                e.Cancel = True
                Exit Sub
            End If
        Else
            If logoutOnClose Then saveThis(False)
        End If

        ' Cleanup below runs for every close that is not cancelled, so the next open starts from a
        ' reset state.
        If logoutOnClose Then dbConfigInactive(SerialNum)
        SerialNum = 0
        GulfReset()
        NS_Parts = Nothing
        GridPrices = Nothing
        hinges = Nothing
        custPrice = Nothing
        frmLoaded = False
        Loading = False

    End Sub

    ''' <summary>
    ''' Builds an 87-slot array (0 to 86) with status 1 (Quote) and the current customer and
    ''' location; all unassigned slots stay Nothing.
    ''' </summary>
    Private Function newOrder(serial As String) As String()
        Dim thisArray(86) As String
        'the new Order Array
        'new configuration
        thisArray(0) = serial    'ordernumber
        thisArray(4) = tCust1.Text    'customer
        thisArray(3) = tLoc.Text    'location
        thisArray(2) = 1 'Quote
        thisArray(5) = ""    'PO
        thisArray(6) = ""    'builder
        thisArray(15) = ""    'notes 
        thisArray(18) = ""
        Return thisArray

    End Function

    Private Sub setForm_OK_toMaintain()
        btnSave.Enabled = OK_toMaintain
        pnlSizes.Enabled = OK_toMaintain
        pnlOptions.Enabled = OK_toMaintain
        mnuCustomer.Enabled = OK_toMaintain
        mnuDefaults.Enabled = OK_toMaintain
        mnuOptions.Enabled = OK_toMaintain
        btnMailQuote.Enabled = OK_toMaintain
        btnDefault.Enabled = OK_toMaintain
        ' The fabricated-door box follows submit rights, not maintain rights.
        ckFabDoor.Enabled = OK_toSubmit()
        btnQuote.Enabled = OK_toMaintain
        ' Even when maintenance is locked, the quote button is re-enabled if quoteAttached is
        ' False for this serial.
        If Not btnQuote.Enabled And Not quoteAttached(SerialNum) Then btnQuote.Enabled = True
    End Sub

    ''' <summary>
    ''' A Palm Hollow (The Villages) unit keeps its contracted customer and price: the customer can't
    ''' be changed, no multiplier is offered, and the Villages mark is shown.
    ''' </summary>
    Private Sub gulfLockDownForVillages()
        pbVill.Visible = True
        mnuCustomer.Enabled = False
        tCust1.Enabled = False
        lblMultiplier.Visible = False
        txtMultiplier.Visible = False
    End Sub

    ''' <summary>
    ''' Production roles are always read-only; otherwise status 1 or allowChangeAfterOrder allows
    ''' editing, status 8 allows it for admins, and any other status locks the form with a message.
    ''' For status 4 the revise-date button is shown to admins, or to CSRs with MyUser slot 21 set
    ''' to "1".
    ''' </summary>
    Private Sub StatusOK_toMaintain()
        ssStatus.Text = Status_toString(MyOrder(2), MyOrder(68))
        If RoleIsProduction() Then
            OK_toMaintain = False : btnNew.Enabled = False : mnuNew.Visible = False : mnuToDirect.Visible = False
        ElseIf MyOrder(2) = 1 OrElse allowChangeAfterOrder() Then
            OK_toMaintain = True
        ElseIf MyOrder(2) = 8 And RoleIsAdmin() Then
            OK_toMaintain = True
        Else
            OK_toMaintain = False
            MsgBox("This configuration is not in a status that can be maintained" + vbCrLf + "However, you may create a new configuration from this instance", MsgBoxStyle.Information)
            If MyOrder(2) = 4 Then ' Ordered
                If RoleIsAdmin() Or RoleIsCSR() And MyUser(21) = "1" Then btnReviseDate.Visible = True
            End If
        End If

        setForm_OK_toMaintain()

    End Sub

    ''' <summary>
    ''' The result is set by assigning to the function name, so the final customer check can
    ''' override every earlier branch.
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
            'Customer
            If MyOrder(2) = 1 Or MyOrder(2) = 10 Then '1 = Quote; 10 = quoteFile
                ' Customers may submit only status 1 or 10, and only when their role allows
                ' submitting.
                StatusOK_toSubmit = True
                If Not RoleIsCustomerCanSubmit() Then StatusOK_toSubmit = False
            Else
                StatusOK_toSubmit = False
            End If
        End If

        ' An empty customer number, or any of "1", "3" and "10", always blocks submitting.
        If tCust1.Text = "" OrElse tCust1.Text = "1" OrElse tCust1.Text = "3" OrElse tCust1.Text = "10" Then StatusOK_toSubmit = False ' Ensures customer is selected

    End Function

    ''' <summary>
    ''' The loop bounds come from LeftPanel, so RightPanel must be at least as long; panel names are
    ''' read from indices 0 to 2, so filled entries must sit at the front of each array.
    ''' </summary>
    Private Sub ActivePanelDisplay()
        lblL1.Visible = False ' these are the left 3-side labels
        lblL2.Visible = False
        lblL3.Visible = False
        lblPlumbDistL.Visible = False
        lblR1.Visible = False
        lblR2.Visible = False
        lblR3.Visible = False
        lblPlumbDistR.Visible = False

        lblLW.Location = lblL1.Location
        lblRW.Location = lblR1.Location

        Dim Lt As Integer, Rt As Integer

        For i As Integer = 0 To UBound(LeftPanel)
            If Not LeftPanel(i) Is Nothing Then Lt += 1
            If Not RightPanel(i) Is Nothing Then Rt += 1
        Next

        ' Each filled panel pushes the wall label one slot outward: one panel moves lblLW to
        ' lblL2's position, two to lblL3's, three or more to the plumb-distance label's.
        If Lt > 0 Then
            lblLW.Location = lblL2.Location
            lblL1.Visible = True
            lblL1.Text = LeftPanel(0).pName
        End If
        If Lt > 1 Then
            lblLW.Location = lblL3.Location
            lblL2.Visible = True
            lblL2.Text = LeftPanel(1).pName
        End If
        If Lt > 2 Then
            lblLW.Location = lblPlumbDistL.Location
            lblL3.Visible = True
            lblL3.Text = LeftPanel(2).pName
        End If
        If Rt > 0 Then
            lblRW.Location = lblR2.Location
            lblR1.Visible = True
            lblR1.Text = RightPanel(0).pName
        End If
        If Rt > 1 Then
            lblRW.Location = lblR3.Location
            lblR2.Visible = True
            lblR2.Text = RightPanel(1).pName
        End If
        If Rt > 2 Then
            lblRW.Location = lblPlumbDistR.Location
            lblR3.Visible = True
            lblR3.Text = RightPanel(2).pName
        End If

    End Sub

    Private Sub NORREVO_HelpIcon_DoubleClick(sender As Object, e As EventArgs) Handles NORREVO_HelpIcon.DoubleClick
        ' The document path is relative to the shared url base and opened with openLink.
        Dim PdfFile As String = url & "Documents/NORREVO_Info.png"

        openLink(PdfFile)

    End Sub

    Private Sub Door_HelpIcon_DoubleClick(sender As Object, e As EventArgs) Handles DoorHelpIcon.DoubleClick
        Dim PdfFile As String = url & "Documents/Door_Opening.png"
        openLink(PdfFile)

    End Sub

    ''' <summary>
    ''' Two shared fonts are reused for every hover instead of creating a new Font on each mouse
    ''' event.
    ''' </summary>
    Private ReadOnly hoverFont As New System.Drawing.Font("Microsoft Sans Serif", 8, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
    Private ReadOnly plainFont As New System.Drawing.Font("Microsoft Sans Serif", 8, System.Drawing.FontStyle.Regular)

    Private Sub labels_MouseHover(sender As Object, e As EventArgs) Handles lblRW.MouseEnter, lblLW.MouseEnter, lblR3.MouseEnter, lblR2.MouseEnter, lblR1.MouseEnter, lblL3.MouseEnter, lblL2.MouseEnter, lblL1.MouseEnter, lblLev.MouseEnter
        ' sender is typed Object, so setting Font is late-bound and relies on Option Strict being
        ' off; every handled control is a label with a Font property.
        sender.Font = hoverFont
    End Sub

    Private Sub labels_MouseLeave(sender As Object, e As EventArgs) Handles lblRW.MouseLeave, lblLW.MouseLeave, lblR3.MouseLeave, lblR2.MouseLeave, lblR1.MouseLeave, lblL3.MouseLeave, lblL2.MouseLeave, lblL1.MouseLeave, lblLev.MouseLeave
        sender.Font = plainFont
    End Sub


End Class
