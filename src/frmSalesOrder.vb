' Collects the order details for a configuration: PO, builder, notes, shipping method, ship-to
' address and lead time. Load copies the shared order, customer and BOM values into the controls
' and, for in-house use, sets the lead time, price option and button availability from the status
' and role. Shown then either loads the customer's addresses and shipping defaults or shrinks the
' form to a submit-only layout. Edits to location, tracking, lead time, project or shipping method
' recompute the transfer flag or call runETA so the estimate keeps up.
Imports System.ComponentModel
Partial Public Class frmSalesOrder
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtInternal As System.Windows.Forms.TextBox
    Friend WithEvents lblRMA As System.Windows.Forms.Label
    Friend WithEvents txtRMA As System.Windows.Forms.TextBox
    Friend WithEvents ckRMA As System.Windows.Forms.CheckBox
    Friend WithEvents ckProject As System.Windows.Forms.CheckBox
    Friend WithEvents RMA_id As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents dtGlassProd As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents dtBranchDel As System.Windows.Forms.DateTimePicker
    Friend WithEvents pnlTemper As Windows.Forms.Panel
    Friend WithEvents txtLeadTimeDays As cIntegerBox
    Friend WithEvents btnMinus As Windows.Forms.Button
    Friend WithEvents btnPlus As Windows.Forms.Button
    Friend WithEvents lblAltShipping As Windows.Forms.Label
    Friend WithEvents cmbAltShip As Windows.Forms.ComboBox
    Friend WithEvents lblRmaNote As System.Windows.Forms.Label
    Friend WithEvents txtRmaNote As System.Windows.Forms.TextBox
    Friend WithEvents lblDelCh As System.Windows.Forms.Label
    Friend WithEvents txtDelCh As System.Windows.Forms.TextBox
    Friend WithEvents Status1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ssName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssRole As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssEmail As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssLocation As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssSO As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssVersion As System.Windows.Forms.ToolStripStatusLabel

#Region "    Timing and Shortcuts    "
    ''' <summary>
    ''' Stores the start time in StartDt and shows 0 in lblT; Refresh repaints the label before the
    ''' timed work holds the UI thread. Pair it with tStop.
    ''' </summary>
    Private Sub tStart()
        StartDt = System.DateTime.Now
        lblT.Text = "0"
        Me.Refresh()
    End Sub
    Private Sub tStop()
        Dim stopDt As DateTime, diffDt As TimeSpan
        stopDt = System.DateTime.Now
        diffDt = stopDt.Subtract(StartDt)
        ' Elapsed seconds rounded to two places: a start at 10:00:00.000 and a stop at
        ' 10:00:01.236 show 1.24.
        lblT.Text = Math.Round(diffDt.TotalSeconds, 2)
    End Sub
    ''' <summary>
    ''' Enter moves focus to the next control in tab order and SuppressKeyPress keeps the key from
    ''' the current control; txtShipTo is excluded and receives Enter normally.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter And Me.ActiveControl.Name <> "txtShipTo" Then
            SelectNextControl(Me.ActiveControl, True, False, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

#End Region
#Region "Form Load, Shown"
    Private Sub frmSalesOrder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor
        tPO.Text = thisPO.ToUpper
        tBuilder.Text = thisBuilder
        lblPrice.Text = thisPrice
        txtNote.Text = thisOrder(18)
        ' Only the in-house path sets up tracking, lead time, pricing and location; otherwise only
        ' PO, builder, price and note are filled.
        If inhouse Then
            curStatus = CInt(thisOrder(2))
            Dim custLoc As String = Customer_Location(thisCust)
            ' tPV holds the first three characters of the BOM name and is passed to buildLocation
            ' below.
            Dim tPV As String = _Left(thisBOM.Name, 3)
            Dim bayCode As String = Mid(thisBOM.Name, 5, 3)
            Dim t As String = custLoc & "-"
            ' Tracking is location, serial and BOM quantity: location "03", serial 1234 and
            ' quantity 5 give "03-1234-5".
            tTracking.Text = t & CStr(thisSerial) & "-" & thisBOM.Qty
            txtCustomer.Text = thisCust(0)
            lblCustomer.Text = thisCust(1)
            txtDeliveryDays.Text = thisCust(4)
            tLoc.Text = ""
            txtInternal.Text = thisVPO
            txtHolidays.Text = dbReadControlField("Holidays")
            cmbAltShip.SelectedIndex = 0
            ' heavy and fab are read from the first and last characters of leadTimes before
            ' leadTimes is overwritten by the BLS result, so this order must be kept.
            heavy = _Left(leadTimes, 1)
            fab = _Right(leadTimes, 1)
            leadTimes = BLS(heavy, fab, custLoc)
            ' The BLS result is comma separated: "12,3" sets 12 lead days and shows the temper
            ' panel because 3 > 0.
            leadtime = Split(leadTimes, ",")
            txtLeadTimeDays.Text = leadtime(0)

            pnlTemper.Visible = CDbl(leadtime(1)) > 0
            ToolTip1.SetToolTip(lblLeadTime, leadTimes)
            If thisNORREVO Then
                cmbLeadtimeAddon.SelectedIndex = 1
            End If
            ' Checked after NORREVO, so when both are true the add-on index ends at 3.
            If hasPC Then
                cmbLeadtimeAddon.SelectedIndex = 3
            End If
            lblNS.Text = "NetSuite." & nsServer
            ' A stored price option is restored only when one exists and the status is past
            ' Initiated; otherwise the first option is used.
            If thisOrder(23) <> "" And curStatus <> ConfigStatus.Initiated Then
                cmbPrice.SelectedIndex = thisOrder(23)
            Else
                cmbPrice.SelectedIndex = 0
            End If
            ' Price approved allows import but locks price; a price request allows import for
            ' admins only and locks price for others; other statuses keep the designer defaults.
            If curStatus = ConfigStatus.priceApprove Then
                btnImport.Enabled = True
                cmbPrice.Enabled = False
                txtPrice.Enabled = False
            ElseIf curStatus = ConfigStatus.priceRequest And RoleIsAdmin() Then
                btnImport.Enabled = True
            ElseIf curStatus = ConfigStatus.priceRequest Then
                btnImport.Enabled = False
                cmbPrice.Enabled = False
                txtPrice.Enabled = False
            End If
            newStatus = curStatus
            btnApprove.Visible = RoleIsAdmin() And curStatus = ConfigStatus.priceRequest
            btnCustomer.Visible = ProgrammerMe()
            tLoc.Text = buildLocation(tPV, custLoc)
            ' Transfer is "Y" when the location and tracking start with different two characters,
            ' e.g. "03" against "06".
            cmbTransfer.Text = IIf(_Left(tLoc.Text, 2) = _Left(tTracking.Text, 2), "N", "Y")
            ' The USPS shipping choice is added only for warranty customers, identified by
            ' WARRANTY in thisCust(2).
            If InStr(thisCust(2), "WARRANTY") Then cmbAltShip.Items.Add("USPS")
            readBOM()
        End If
    End Sub
    Private Sub frmSalesOrder_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        formLoaded = True
        If inhouse Then
            btnSubmit.Visible = False
            ' A customer who cannot submit gets the detail panel hidden and none of the loading
            ' below.
            If Not CustomerCanSubmit(thisCust) Then
                Panel1.Visible = False
            Else
                ssEmail.Text = "Serial: " & thisSerial
                Me.Refresh()
                ' The timer wraps prepNS and GetCustomer, and lblT shows how long they took.
                tStart()
                prepNS(Me)
                GetCustomer(txtCustomer.Text)
                tStop()
                ' Customer and address data are read again after GetCustomer, and the lists below
                ' are built from this fresh copy.
                thisCust = dbCustomer(txtCustomer.Text)
                CustAddress = dbCustAddress(txtCustomer.Text)
                ' Each address row becomes "col2 - col5 - col6, col7"; the combo stays disabled
                ' while there is only one row and is enabled from the second row on.
                For i As Integer = 0 To UBound(CustAddress)
                    cmbShipTo.Items.Add(CustAddress(i, 2) & " - " & CustAddress(i, 5) & " - " & CustAddress(i, 6) & ", " & CustAddress(i, 7))
                    cmbShipTo.Enabled = i > 0
                Next
                ' Admins, and CSRs whose MyUser(23) is "1", may also choose JOBSITE, which enables
                ' the combo even for a single address.
                If RoleIsAdmin() Or (RoleIsCSR() And MyUser(23) = "1") Then
                    cmbShipTo.Items.Add("JOBSITE")
                    cmbShipTo.Enabled = True
                End If
                cmbShipTo.SelectedIndex = 0
                txtDeliveryDays.Text = thisCust(4)
                ' If the assigned text matches a list item, the selection changes and
                ' cmbAltShip_SelectedIndexChanged runs, adding its note and setting delivery days.
                If thisCust(15) = "Customer Pick Up" And InStr(thisCust(2), "WARRANTY") = 0 Then cmbAltShip.Text = "Customer Pick Up"

                ' Warranty orders force USPS and a typed ship-to address, so the address combo is
                ' disabled.
                If InStr(thisCust(2), "WARRANTY") <> 0 Then
                    cmbAltShip.Text = "USPS"
                    txtShipTo.Text = ""
                    txtShipTo.ReadOnly = False
                    cmbShipTo.Enabled = False
                End If

                runETA()
                Me.Refresh()
            End If
        Else
            ' Outside in-house use the form is cut to 60 pixels below Panel1's top, tracking and
            ' status are hidden, and Submit depends only on CustomerCanSubmit.
            Me.AutoSize = False
            Me.Height = Panel1.Top + 60
            Me.Text = "Submit Configuration for Order"
            lblTracking.Visible = False
            tTracking.Visible = False
            tItemMaster.Enabled = False
            tDescription.Enabled = False
            Panel1.Visible = False
            Status1.Visible = False
            btnSubmit.Enabled = CustomerCanSubmit(thisCust)
        End If
        ssName.Text = MyUser(3)
        ssRole.Text = Role_toString(CInt(MyUser(4)))
    End Sub
#End Region
#Region   "Form Buttons"
    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        ' PO and builder are checked after trimming; the note check below uses the raw text, so a
        ' note of spaces counts as present.
        If tPO.Text.Trim = "" OrElse tBuilder.Text.Trim = "" Then
            MsgBox("PO And Builder information required", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If txtNote.Text = "" Then
            If MsgBox("Continue order submittal without notes?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If

        ' Saves the note with status Submitted, then the PO and builder; createdThis tells the
        ' caller a submission was made.
        dbConfigSubmitted(thisSerial, txtNote.Text, ConfigStatus.Submitted)
        dbConfigPO(thisSerial, tPO.Text, tBuilder.Text)
        createdThis = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Leaving tracking and changing location do the same work: transfer flag, temper tooltip, then
    ''' ETA.
    ''' </summary>
    Private Sub tracking_lostFocus(sender As Object, e As EventArgs) Handles tTracking.LostFocus
        cmbTransfer.Text = IIf(_Left(tLoc.Text, 2) = _Left(tTracking.Text, 2), "N", "Y")
        temperAt()
        runETA()
    End Sub
    Private Sub tLoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tLoc.SelectedIndexChanged
        cmbTransfer.Text = IIf(_Left(tLoc.Text, 2) = _Left(tTracking.Text, 2), "N", "Y")
        temperAt()
        runETA()
    End Sub
    Private Sub btnPlus_Click(sender As Object, e As EventArgs) Handles btnPlus.Click
        Dim r As Integer = CInt(txtLeadTimeDays.Text) + 1
        txtLeadTimeDays.Text = r
        runETA()
    End Sub

    ''' <summary>
    ''' At 0 the decrement gives -1, the text is left unchanged and the ETA is still recomputed;
    ''' btnPlus has no upper limit.
    ''' </summary>
    Private Sub btnMinus_Click(sender As Object, e As EventArgs) Handles btnMinus.Click
        Dim r As Integer = CInt(txtLeadTimeDays.Text) - 1
        If r >= 0 Then txtLeadTimeDays.Text = r
        runETA()
    End Sub

#End Region
    ''' <summary>
    ''' Uses the first two characters of the location, or of the customer label when the location is
    ''' blank; "03" and "06" give NC and anything else gives PO, and the tooltip is set to match.
    ''' </summary>
    Private Function temperAt() As String
        Dim tPV As String = _Left(tLoc.Text, 2)
        If tPV = "" Then tPV = _Left(lblCustomer.Text, 2)
        If tPV = "03" Or tPV = "06" Then
            ToolTip1.SetToolTip(tLoc, "Temper at NC")
            Return "NC"
        Else
            ToolTip1.SetToolTip(tLoc, "Temper at PO")
            Return "PO"
        End If
    End Function
    ''' <summary>
    ''' Unchecking only updates dates and ETA; earlier project results are kept. Checking, for
    ''' allowed roles, clears them, passes the customer and UnitQty to frmProjectSelect, and reads
    ''' results and name back before disposing it.
    ''' </summary>
    Private Sub ckProject_CheckedChanged(sender As Object, e As EventArgs) Handles ckProject.CheckedChanged
        allowDateChange()
        runETA()
        If ckProject.Checked Then
            If Programmer() OrElse RoleIsAdmin() OrElse (RoleIsCSR() And MyUser(23) = "1") Then
                ' A 0 by 0 string array, so an empty selection is a valid array rather than
                ' Nothing.
                ProjectResults = New String(-1, -1) {}
                ProjectName = ""
                frmProjectSelect.thisCust = txtCustomer.Text
                frmProjectSelect.totalQty = UnitQty
                frmProjectSelect.ShowDialog()
                ProjectResults = frmProjectSelect.results
                ProjectName = frmProjectSelect.closeAllName
                frmProjectSelect.Dispose()
            End If
        End If
    End Sub
    Private Sub txt_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tTracking.DoubleClick, tItemMaster.DoubleClick, tPO.DoubleClick, tBuilder.DoubleClick, txtDeliveryDays.DoubleClick, tDescription.DoubleClick, txtNote.DoubleClick, txtPrice.DoubleClick, txtManifest.DoubleClick, txtInternal.DoubleClick, txtRMA.DoubleClick
        ' sender is late-bound, so this works for any handled control that has SelectAll.
        sender.SelectAll()
    End Sub


    Private Sub dtOrderDate_Validating(sender As Object, e As CancelEventArgs) Handles dtOrderDate.Validating
        ' The bounds are five days either side of the current moment, time of day included;
        ' canceling keeps focus in the picker.
        If dtOrderDate.Value < Now.AddDays(-5) Or dtOrderDate.Value > Now.AddDays(5) Then
            MsgBox("Order Date needs to be withing 5 days of today", MsgBoxStyle.Critical)
            e.Cancel = True
        End If
    End Sub
    Private Function isTransfer() As Boolean
        Return cmbTransfer.Text = "Y"
    End Function
    ''' <summary>
    ''' Each method's marker is added in front of the internal note and removed when another method
    ''' is chosen: "ABC" becomes "CPU ABC", and switching to 3rd Party Carrier gives "Ship via 3rd
    ''' Party Carrier ABC". Each special method sets delivery days to MTWRF.
    ''' </summary>
    Private Sub cmbAltShip_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAltShip.SelectedIndexChanged
        If cmbAltShip.Text = "Customer Pick Up" Then
            txtInternal.Text = "CPU " & txtInternal.Text
            txtDeliveryDays.Text = "MTWRF"
        End If
        ' InStr returns the position of the marker, and any nonzero position counts as True.
        If cmbAltShip.Text <> "Customer Pick Up" And InStr(txtInternal.Text, "CPU ") Then
            txtInternal.Text = txtInternal.Text.Replace("CPU ", "")
            txtDeliveryDays.Text = thisCust(4)
        End If

        If cmbAltShip.Text = "3rd Party Carrier" Then
            txtInternal.Text = "Ship via 3rd Party Carrier " & txtInternal.Text
            txtDeliveryDays.Text = "MTWRF"
        End If
        If cmbAltShip.Text <> "3rd Party Carrier" And InStr(txtInternal.Text, "Ship via 3rd Party Carrier ") Then
            txtInternal.Text = txtInternal.Text.Replace("Ship via 3rd Party Carrier ", "")
            txtDeliveryDays.Text = thisCust(4)
        End If


        If cmbAltShip.Text = "USPS" Then
            txtInternal.Text = "Ship via USPS " & txtInternal.Text
            txtDeliveryDays.Text = "MTWRF"
        End If
        If cmbAltShip.Text <> "USPS" And InStr(txtInternal.Text, "Ship via USPS ") Then
            txtInternal.Text = txtInternal.Text.Replace("Ship via USPS ", "")
        End If

        ' Any other choice restores the customer's delivery days; this also covers leaving USPS,
        ' whose removal step above does not reset them.
        If cmbAltShip.Text <> "Customer Pick Up" And cmbAltShip.Text <> "3rd Party Carrier" And cmbAltShip.Text <> "USPS" Then
            txtDeliveryDays.Text = thisCust(4)
        End If
        runETA()
    End Sub

End Class
