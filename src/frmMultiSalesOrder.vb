' Validates an order entered on this form and pushes one or more serials' BOMs out as assemblies,
' a sales order, and then work and transfer orders. BuildAndImport_Click re-checks each serial's
' status, validates fields and dates, asks for confirmation, then runs BuildNewAssemblies, BtnSO
' and, only when createdThis is set, btnWOs and btnTOs. The steps share state through form fields:
' searchID is read right after each lookup or build call, thisUnitQty is set before each assembly
' build, and stepFailed carries a failure from one step to the next. checkBuckets and runETA move
' dates forward when a capacity bucket is full.
Option Explicit On

Imports System.ComponentModel

Partial Public Class frmMultiSalesOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read immediately after SearchRMA_Transaction and the assembly lookup and build calls, so its
    ''' value at that moment is what gets stored as an RMA id or an item's internal id.
    ''' </summary>
    Private searchID As String
    Private searchTY As searchRType
    ''' <summary>
    ''' SearchDuplicatePO leaves text here. When it is non-empty, that text is shown as an OK/Cancel
    ''' warning before the push.
    ''' </summary>
    Private dupePO As String
    ''' <summary>
    ''' Indexed by cmbShipTo.SelectedIndex. Columns 3 and 4 are address lines (4 is optional),
    ''' column 5 is compared with JOBSITE, and columns 6 to 8 are joined with spaces as the last
    ''' address line.
    ''' </summary>
    Private CustAddress(,) As String
    Private bld_shp_reason As String
    ''' <summary>
    ''' Rows shown in LV1. Subitem 1 is "M" for a whole-BOM assembly, 2 is the BOM index, 4 is the
    ''' part name, 5 the description, 6 square feet, 7 the internal id, and 8 the result (Found,
    ''' Built or Failed).
    ''' </summary>
    Private ItemList As List(Of ListViewItem)
    ''' <summary>
    ''' Gates work and transfer order creation after the sales order step. BtnSO clears it when that
    ''' step throws.
    ''' </summary>
    Public createdThis As Boolean
    ''' <summary>
    ''' serials, BOMs, status and unitQty are parallel arrays, so the same index refers to the same
    ''' unit in each.
    ''' </summary>
    Public serials() As String
    Public BOMs() As qeBOM
    Public status() As String
    Private unitQty() As Integer
    Private thisUnitQty As Integer
    Private totalVal As Double
    Private totalSqT As Double
    Private totalSqH As Double
    ''' <summary>
    ''' Set by BuildNewAssemblies and btnWOs. The click handler checks it to stop or to pick its
    ''' final message.
    ''' </summary>
    Private stepFailed As Boolean

    Friend WithEvents pnlTemper As System.Windows.Forms.Panel
    Friend WithEvents dtGlassProd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtBranchDel As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtLeadTimeDays As cIntegerBox
    Friend WithEvents Qty As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblRmaNote As System.Windows.Forms.Label
    Friend WithEvents txtRmaNote As System.Windows.Forms.TextBox
    Friend WithEvents lblDelCh As Label
    Friend WithEvents txtDelCh As TextBox
    Friend WithEvents ssSO As ToolStripStatusLabel

    ''' <summary>
    ''' Each bucket is checked only when its control field reads "Y". When any is full, the first in
    ''' the fixed order SD, VAL, GP, TD picks the message. Import is then disabled, the lead time is
    ''' raised by one day (for example 5 becomes 6) and runETA recomputes the dates.
    ''' </summary>
    Private Sub checkBuckets()
        If tLoc.Text = "" Then Exit Sub

        ' The first two characters of the tracking number are the ship location. The import
        ' requires a "-" in the third position.
        Dim tLocAbbr As String = _Left(tTracking.Text, 2)
        Dim bucket_SD, bucket_VAL As Boolean

        If dbReadControlField("BucketVAL_on") = "Y" Then
            bucket_VAL = bucket_Sales_Full(dtETA.Value, tLocAbbr, totalVal)
        End If

        Dim bucket_GP_T, bucket_GP_H, bucket_TD_T, bucket_TD_H As Boolean
        ' Glass production and temper buckets apply only while the temper panel is visible. They
        ' are checked separately for "T" and "H" using the matching square-foot totals.
        If pnlTemper.Visible Then
            If dbReadControlField("BucketGP_on") = "Y" Then
                Dim gpFull As String = dtGlassProd.Value
                bucket_GP_T = bucket_GP_Full(gpFull, tLocAbbr, "T", totalSqT)
                bucket_GP_H = bucket_GP_Full(gpFull, tLocAbbr, "H", totalSqH)
            End If

            If dbReadControlField("BucketTD_on") = "Y" Then
                ' The temper bucket is tested on the day calculateDaysBefore returns for 1 and the
                ' branch delivery date, not on the branch date itself.
                Dim brFull As String = calculateDaysBefore(1, dtBranchDel.Value, "")
                bucket_TD_T = bucket_TD_Full(brFull, tLocAbbr, "T", totalSqT)
                bucket_TD_H = bucket_TD_Full(brFull, tLocAbbr, "H", totalSqH)
            End If
        End If

        If bucket_SD Or bucket_VAL Or bucket_GP_T Or bucket_GP_H Or bucket_TD_T Or bucket_TD_H Then
            If bucket_SD Then
                MessageBox.Show("Ship Date Is Full", "Ship Date")
            ElseIf bucket_VAL Then
                MessageBox.Show("Ship Date Sales Bucket Is Full", "Ship Date")
            ElseIf bucket_GP_T Or bucket_GP_H Then
                MessageBox.Show("Glass Production Date Bucket Is Full", "Glass Production Date")
            ElseIf bucket_TD_T Or bucket_TD_H Then
                MessageBox.Show("Glass Temper Date Bucket Is Full", "Glass Temper Date")
            End If

            btnImport.Enabled = False
            txtLeadTimeDays.Text = CInt(txtLeadTimeDays.Text) + 1
            runETA()
        End If
    End Sub

    ''' <summary>
    ''' A JOBSITE selection makes the address editable and fills it with a placeholder, which the
    ''' import rejects until it is replaced.
    ''' </summary>
    Private Sub fillCustAddress()
        Dim N As Integer = cmbShipTo.SelectedIndex

        If cmbShipTo.Text = "JOBSITE" Then
            txtShipTo.ReadOnly = False
            txtShipTo.Text = "ENTER DELIVERY ADDRESS"

            ' if no charge appropriate customer, no delivery charge
            If NoJobsiteDeliveryCharge(txtCustomer.Text) = False Then
                lblDelCh.Visible = True
                txtDelCh.Visible = True
            End If
        Else
            txtShipTo.ReadOnly = True

            txtShipTo.Text = CustAddress(N, 3) + vbNewLine
            txtShipTo.Text += IIf(CustAddress(N, 4) <> "", CustAddress(N, 4) + vbNewLine, "")
            txtShipTo.Text += CustAddress(N, 6) + " " + CustAddress(N, 7) + " " + CustAddress(N, 8)

            ' A stored address whose column 5 reads JOBSITE also shows the charge fields, unless
            ' the customer is exempt.
            If CustAddress(N, 5).ToUpper = "JOBSITE" Then
                ' if no charge appropriate customer, no delivery charge
                If NoJobsiteDeliveryCharge(txtCustomer.Text) = False Then
                    lblDelCh.Visible = True
                    txtDelCh.Visible = True
                End If
            Else
                ' Clearing the charge text stops a value entered for an earlier jobsite address
                ' from being validated or sent with a normal address.
                lblDelCh.Visible = False
                txtDelCh.Visible = False
                txtDelCh.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting e.Cancel keeps focus in the route box, so Validated, and with it runETA, runs only
    ''' on an accepted route.
    ''' </summary>
    Private Sub txtDeliveryDays_Validating(sender As Object, e As CancelEventArgs) Handles txtDeliveryDays.Validating
        Dim validChars As String = "MTWRF"
        ' no spaces in route
        If InStr(sender.text, " ") <> 0 Then
            MsgBox("No spaces allowed in Route")
            e.Cancel = True
        ElseIf CheckInvalidInput(sender.text, validChars) = False Then
            MsgBox("Invalid character in Route (MTWRF)")
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when every character of stringToCheck appears in allowedChars. The
    ''' comparison is case-sensitive, so "MWF" passes while "MWX" stops at X and "mwf" fails. An
    ''' empty string never enters the loop and returns False, so an empty route is rejected.
    ''' </summary>
    Private Shared Function CheckInvalidInput(stringToCheck As String, allowedChars As String) As Boolean
        Dim found As Boolean
        For a = 0 To stringToCheck.Length - 1
            found = False
            For c = 0 To allowedChars.Length - 1
                If (stringToCheck(a) = allowedChars(c)) Then
                    found = True
                    Exit For
                End If
            Next
            If (found = False) Then
                Exit For
            End If
        Next
        Return found
    End Function

    Private Sub txtDeliveryDays_Validated(sender As Object, e As EventArgs) Handles txtDeliveryDays.Validated
        runETA()
    End Sub

    ''' <summary>
    ''' One handler for four controls, so any change to lead-time add-on, priority, order date or
    ''' transfer recalculates the dates.
    ''' </summary>
    Private Sub cmbTransfer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLeadtimeAddon.SelectedIndexChanged, cmbPriority.SelectedIndexChanged, dtOrderDate.TextChanged, cmbTransfer.SelectedIndexChanged
        runETA()
    End Sub

    Private Sub cmbShipTo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbShipTo.SelectedIndexChanged
        fillCustAddress()
    End Sub

    ''' <summary>
    ''' Keeps the progress text scrolled to its end and repaints it during the import, which runs on
    ''' the UI thread.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        TextBox1.SelectionStart = TextBox1.Text.Length
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Clearing RMA_id means a new RMA has to pass validation again. allowDateChange then unlocks
    ''' or locks the manual dates before runETA recalculates them.
    ''' </summary>
    Private Sub ckRMA_CheckedChanged(sender As Object, e As EventArgs) Handles ckRMA.CheckedChanged
        lblRMA.Visible = ckRMA.Checked
        txtRMA.Visible = ckRMA.Checked
        RMA_id.Visible = ckRMA.Checked

        RMA_id.Text = ""
        txtRMA.Focus()
        allowDateChange()
        runETA()
    End Sub

    ''' <summary>
    ''' Runs on Validated despite its name. An id is accepted only when the search returned the RMA
    ''' type, and a number that is not found is cleared after the message.
    ''' </summary>
    Private Sub txtRMA_TextChanged(sender As Object, e As EventArgs) Handles txtRMA.Validated
        RMA_id.Text = ""

        If txtRMA.Text <> "" Then
            SearchRMA_Transaction(txtRMA.Text)

            If searchID <> "" And searchTY = searchRType.RMA Then
                RMA_id.Text = searchID
            End If

            If RMA_id.Text = "" Then
                MsgBox("Return Autorization " + txtRMA.Text + " not found for this customer", MsgBoxStyle.Critical, "Invalid RMA")
                txtRMA.Text = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Dates can be edited by hand only for RMA or project orders. Otherwise runETA's values stand.
    ''' </summary>
    Private Sub allowDateChange()
        Dim dc As Boolean = (ckRMA.Checked Or ckProject.Checked)
        dtETA.Enabled = dc
        dtTransfer.Enabled = dc
        dtGlassProd.Enabled = dc
        dtBranchDel.Enabled = dc
        lblRmaNote.Visible = ckRMA.Checked
        txtRmaNote.Visible = ckRMA.Checked
    End Sub

    Private Sub BuildAndImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        Dim msg As String

        ' Re-reads each serial's configuration. If its status no longer matches the one held when
        ' the form was filled, the push is refused and import stays disabled. A Nothing status
        ' skips the check.
        For N = 0 To UBound(serials)
            Dim conf() As String = dbConfig(serials(N))
            If conf(2) IsNot Nothing AndAlso status(N) <> conf(2) Then
                Dim curSt As String = Status_toString(CInt(conf(2)), conf(68))
                msg = String.Format("Status changed to {0} by {1} at {2}", curSt, conf(9), conf(10))
                MsgBox(msg, MsgBoxStyle.Critical, String.Format("ERROR {0}", serials(N)))
                btnImport.Enabled = False
                Exit Sub
            End If
        Next

        ' The ElseIf chain reports only the first missing or invalid field per click.
        If tLoc.Text = "" Then
            MsgBox("Select build location", MsgBoxStyle.Critical, "Required input")
        ElseIf tPO.Text = "" Then
            MsgBox("Enter purchase order", MsgBoxStyle.Critical, "Required input")
        ElseIf tBuilder.Text = "" Then
            MsgBox("Enter builder information", MsgBoxStyle.Critical, "Required input")
        ElseIf tTracking.Text = "" Then
            MsgBox("Enter tracking number", MsgBoxStyle.Critical, "Required input")
        ElseIf Mid(tTracking.Text, 3, 1) <> "-" Then
            MsgBox("Enter tracking number is missing location", MsgBoxStyle.Critical, "Required input")
        ElseIf ckRMA.Checked And RMA_id.Text = "" Then
            MsgBox("Valid RMA number required", MsgBoxStyle.Critical, "Required input")
        ElseIf txtRmaNote.Visible And txtRmaNote.Text = "" Then
            MsgBox("Remake reason required", MsgBoxStyle.Critical, "Required input")
        ElseIf cmbOrderType1.Text = "" OrElse cmbOrderType1.Text = "N/A" Then
            MsgBox("Product Type 1 required", MsgBoxStyle.Critical, "Required input")
        ElseIf pnlTemper.Visible And dtGlassProd.Value <= Today() Then
            MsgBox("Glass Production Date must be greater than today", MsgBoxStyle.Critical, "Invalid Date")
        ElseIf pnlTemper.Visible And dtGlassProd.Value >= dtETA.Value Then
            MsgBox("Glass Production Date must be before Customer Delivery Date", MsgBoxStyle.Critical, "Invalid Date")
        ElseIf pnlTemper.Visible And dtBranchDel.Value <= Today().AddDays(1) Then
            MsgBox("Branch Delivery Date must be greater than tomorrow", MsgBoxStyle.Critical, "Invalid Date")
        ElseIf pnlTemper.Visible And dtBranchDel.Value > dtETA.Value Then
            MsgBox("Branch Delivery Date must be before or equal to Customer Delivery Date", MsgBoxStyle.Critical, "Invalid Date")
        Else
            ' The delivery date must match one of the route letters, and must also not be a
            ' weekend or holiday.
            If isDeliveryDay(dtETA.Text, txtDeliveryDays.Text) = False Then
                MsgBox("Estimated Delivery date is Not on a day delivered to Customer", MsgBoxStyle.Critical, "Invalid Date")
                Exit Sub
            Else
                If isWeekend(dtETA.Text) Or isHoliday(dtETA.Text) Then
                    MsgBox("Estimated Delivery date is a weekend or holiday", MsgBoxStyle.Critical, "Invalid Date")
                    Exit Sub
                End If

                If dtTransfer.Visible AndAlso (isWeekend(dtTransfer.Text) Or isHoliday(dtTransfer.Text)) Then
                    MsgBox("Transfer date is a weekend or holiday", MsgBoxStyle.Critical, "Invalid Date")
                    Exit Sub
                End If

                If pnlTemper.Visible AndAlso (isWeekend(dtGlassProd.Text) Or isHoliday(dtGlassProd.Text)) Then
                    MsgBox("Glass Production date is a weekend or holiday", MsgBoxStyle.Critical, "Invalid Date")
                    Exit Sub
                End If

                If pnlTemper.Visible AndAlso (isWeekend(dtBranchDel.Text) Or isHoliday(dtBranchDel.Text)) Then
                    MsgBox("Branch Delivery date is a weekend or holiday", MsgBoxStyle.Critical, "Invalid Date")
                    Exit Sub
                End If

                If txtShipTo.ReadOnly = False And (txtShipTo.Text = "ENTER DELIVERY ADDRESS" Or txtShipTo.Text = "") Then
                    MsgBox("Enter valid Ship-To address", MsgBoxStyle.Critical, "Invalid Address")
                    Exit Sub
                End If

                If txtDelCh.Visible And IsNumeric(txtDelCh.Text) = False Then
                    MsgBox("Enter numeric delivery charge", MsgBoxStyle.Critical, "Invalid Delivery Charge")
                    Exit Sub
                End If

                ' A build location that differs from the ship location needs a typed reason of at
                ' least 10 non-blank characters. Cancelling the input box gives an empty reason,
                ' which ends the import.
                If Not Valid_Bld_Shp(_Left(tLoc.Text, 2), _Left(tTracking.Text, 2)) Then
                    Dim reason As String = String.Format("Explain the reason for {0}Ship From {1} / Build At {2}", vbNewLine, _Left(tTracking.Text, 2), _Left(tLoc.Text, 2))
                    reason += String.Format("{0}{1} 10 character minimum", vbNewLine, vbNewLine)
                    bld_shp_reason = InputBox(reason, "Reason")
                    If Len(bld_shp_reason.Trim) < 10 Then Exit Sub
                End If
            End If

            SearchDuplicatePO()

            If dupePO <> "" Then
                If MsgBox(dupePO, vbOKCancel, "Duplicate Purchase Order") = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
            End If

            msg = "Please confirm this order is ready to be pushed to Netsuite." + vbNewLine
            msg += "Once this has been pushed, customer will receive a sales order confirmation and this order will then appear on their nightly manifest."
            If MsgBox(msg, vbOKCancel, "Are you sure?") = MsgBoxResult.Cancel Then
                Exit Sub
            End If

            ' Import is disabled before any remote work so a second click cannot push the order
            ' twice. It is not re-enabled here.
            btnImport.Enabled = False
            dbSession()

            tStart()
            prepNS(Me)

            Me.Refresh()
            ' Assemblies are built first so BOM items carry internal ids before the sales order is
            ' pushed. Each step catches its own exceptions, and a failure stops the steps after
            ' it. Per-item results show in list column 8.
            stepFailed = False
            BuildNewAssemblies()
            If stepFailed Then Exit Sub

            BtnSO()

            ' Work and transfer orders are created only when the sales order step left createdThis
            ' set. The failure message follows stepFailed after both steps.
            If createdThis Then
                btnWOs()
                btnTOs()
                If stepFailed Then
                    MsgBox("Some work orders could not be created. See the error log.", MsgBoxStyle.Critical, "Work Orders")
                Else
                    ssSO.Text = "Complete"
                    MsgBox("Sales order import completed successfully !", MsgBoxStyle.Information, "Complete")
                End If
            End If
            Me.Refresh()
            tStop()
        End If
    End Sub

    ''' <summary>
    ''' Linear search by name. When nothing matches it returns 0, so the first BOM item is used.
    ''' </summary>
    Private Function bomIndexForPart(BOM As qeBOM, part As String) As Integer
        For N = 0 To BOM.BomItemCount - 1
            If BOM(N).Name = part Then Return N
        Next

        Return 0
    End Function

    ''' <summary>
    ''' Applies only to BOMs holding a door assembly. "S" parts, and "T" parts described as door
    ''' glass, are skipped because the per-BOM pass already attached them to the door.
    ''' </summary>
    Private Function skipDoorGlass(thisBOM As qeBOM, lvItem As ListViewItem) As Boolean
        If countDoorAssembly(thisBOM) > 0 Then
            If _Left(lvItem.SubItems(4).Text, 1) = "S" Then
                Return True
            ElseIf _Left(lvItem.SubItems(4).Text, 1) = "T" And isDoorGlass(lvItem.SubItems(5).Text) Then
                Return True
            End If
        End If
        Return False
    End Function

    Private Function countDoorAssembly(thisBOM As qeBOM) As Integer
        Dim res As Integer
        For N = 0 To thisBOM.BomItemCount - 1
            If isDoorAssy(thisBOM(N).Name) Then res += 1
        Next
        Return res
    End Function

    ''' <summary>
    ''' Two passes. Each BOM first gets its door glass attached to its door assemblies. Then every
    ''' list row is matched to an existing assembly by name, or a new one is built, and the
    ''' resulting id is stored on the BOM item and in the row.
    ''' </summary>
    Private Sub BuildNewAssemblies()
        Dim res() As String = {}

        ssSO.Text = "Adding Assemblies"

        Try
            For BomNum = 0 To UBound(BOMs)
                ' thisUnitQty must be set before each build because the build helpers use the form
                ' field, not a parameter.
                thisUnitQty = unitQty(BomNum)
                BuildNewAssemblies(BOMs(BomNum))
            Next

            Cursor.Current = Cursors.WaitCursor
            TextBox1.Text = ""

            For N = 0 To ItemList.Count - 1
                Dim lvItem As ListViewItem = ItemList.Item(N)
                ' Stored as a string and used as an array index through implicit conversion.
                Dim bomIndex As String = lvItem.SubItems(2).Text
                thisUnitQty = unitQty(bomIndex)
                If lvItem.SubItems(1).Text <> "M" Then
                    Dim subItemIndex As String = bomIndexForPart(BOMs(bomIndex), lvItem.SubItems(4).Text)
                    If skipDoorGlass(BOMs(bomIndex), lvItem) Then
                        ' skip door parts where door assembly exists
                    Else
                        ' get/build S/TA and set for PA
                        res = dbGetAssemblyTransaction(lvItem.SubItems(4).Text)
                        ' A non-empty column 5 is an existing assembly's internal id, which is
                        ' reused so no duplicate is built.
                        If res.Length > 0 AndAlso res(5) <> "" Then
                            searchID = res(5)
                            lvItem.SubItems(8).Text = "Found"
                        Else
                            addAssemblyItem(BOMs(bomIndex)(subItemIndex), "", "")
                            lvItem.SubItems(8).Text = "Built"
                        End If
                        BOMs(bomIndex)(subItemIndex).InternalId = searchID
                        lvItem.SubItems(7).Text = searchID
                        If searchID = "" Then lvItem.SubItems(8).Text = "Failed"
                    End If
                End If

                ' "M" rows stand for the whole BOM and are built with the row's square feet. The
                ' id goes on the BOM itself.
                If lvItem.SubItems(1).Text = "M" Then
                    res = dbGetAssemblyTransaction(lvItem.SubItems(4).Text)

                    If res.Length > 0 AndAlso res(5) <> "" Then
                        searchID = res(5)
                        lvItem.SubItems(8).Text = "Found"
                    Else
                        Dim sqFt As String = lvItem.SubItems(6).Text
                        addAssemblyItem(BOMs(bomIndex), "M", sqFt)
                        lvItem.SubItems(8).Text = "Built"
                    End If
                    BOMs(bomIndex).InternalId = searchID
                    lvItem.SubItems(7).Text = searchID
                    If searchID = "" Then lvItem.SubItems(8).Text = "Failed"
                End If

                ' The list view is rebuilt from ItemList after every row so subitem changes show
                ' as progress, and the current row is scrolled into view.
                LV1.Items.Clear()
                LV1.Items.AddRange(ItemList.ToArray)
                LV1.Items(N).EnsureVisible()
                LV1.Refresh()
            Next
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            stepFailed = True
            MsgBox("Adding assemblies failed: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        tStop()
    End Sub

    Private Function isDoorGlass(desc As String) As Boolean
        ' InStr gives a position or 0, so any non-zero position counts as True. The match is
        ' case-sensitive.
        If InStr(desc, "Custom Door") Or InStr(desc, "Stock Door") Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' For door numbers 1 to the door-assembly count, the first door-glass item whose name ends in
    ''' that digit is found. A "T" item is looked up or built, while an "S" item takes its first
    ''' child's internal id. With an id, the item is attached to the first door assembly for that
    ''' number. Because the parameter is ByRef and the caller passes the array element, the clone
    ''' built at the end replaces BOMs(BomNum), so later steps see the BOM without door-glass items.
    ''' </summary>
    Private Sub BuildNewAssemblies(ByRef thisBOM As qeBOM)
        Dim res() As String = {}

        Try
            If thisBOM Is Nothing Then
                Exit Sub
            End If

            Dim numDoors As Integer = countDoorAssembly(thisBOM)
            For doorCnt = 1 To numDoors
                Dim s_ta As String = ""

                For N = 0 To thisBOM.BomItemCount - 1
                    If isDoorGlass(thisBOM.Item(N).Desc) AndAlso _Right(thisBOM(N).Name, 1) = doorCnt.ToString Then
                        If _Left(thisBOM(N).Name, 1) = "T" Then
                            res = dbGetAssemblyTransaction(thisBOM(N).Name)

                            ' if no assembly found, we need to build one
                            If res.Length > 0 AndAlso res(5) <> "" Then
                                searchID = res(5)
                            Else
                                addAssemblyItem(thisBOM(N), "", "")
                            End If
                            thisBOM(N).InternalId = searchID
                            s_ta = searchID
                        ElseIf _Left(thisBOM(N).Name, 1) = "S" Then
                            s_ta = thisBOM(N)(0).internalId
                        End If

                        If s_ta <> "" Then
                            For X = 0 To thisBOM.BomItemCount - 1
                                ' Door 1 is matched with isDoorAssy1 and door 2 with isDoorAssy2.
                                If (doorCnt = 1 And isDoorAssy1(thisBOM.Item(X).Name)) OrElse (doorCnt = 2 And isDoorAssy2(thisBOM.Item(X).Name)) Then

                                    If _Left(thisBOM(N).Name, 1) = "T" And _Right(thisBOM(N).Name, 1) = doorCnt.ToString Then
                                        ' A "T" item is attached as a whole BOM item, while an "S"
                                        ' item contributes only its first child.
                                        thisBOM(X).AddBomToBomItem(thisBOM(N))
                                    ElseIf _Left(thisBOM(N).Name, 1) = "S" And _Right(thisBOM(N).Name, 1) = doorCnt.ToString Then
                                        thisBOM(X).AddBomItemToBom(thisBOM(N)(0))
                                    End If
                                    Exit For
                                End If
                            Next
                        End If
                        ' Only the first matching glass item is handled for each door number.
                        Exit For
                    End If
                Next
            Next

            If numDoors > 0 Then
                ' The clone copies name, description, discount and quantity with an empty fourth
                ' argument, then receives every item not described as door glass.
                Dim cloneBom As New qeBOM(thisBOM.Name, thisBOM.Desc, thisBOM.Discount, "", thisBOM.Qty)
                ' now build net new BOM without door parts
                For N = 0 To thisBOM.BomItemCount - 1
                    If isDoorGlass(thisBOM.Item(N).Desc) = False Then
                        cloneBom.AddBom(thisBOM.Item(N), 0, Nothing)
                    End If
                Next
                thisBOM = cloneBom
            End If
        Catch ex As Exception
            ' Rethrown so the calling loop's handler sets stepFailed and shows the message.
            Throw
        End Try
        tStop()
    End Sub

    ''' <summary>
    ''' Any exception clears createdThis, so the caller skips work and transfer orders.
    ''' </summary>
    Private Sub BtnSO()
        Try
            Cursor.Current = Cursors.WaitCursor
            TextBox1.Text = "Adding Sales order"

            ProcessSalesOrder()

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            createdThis = False
            MsgBox("Adding sales order failed: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        tStop()
    End Sub

    Private Sub btnWOs()
        Try
            ssSO.Text = "Adding WOs"
            Me.Refresh()

            For N As Integer = 0 To UBound(serials)
                Dim res(,) As String = New String(-1, -1) {}
                Dim qeTry As Integer = 0

                ' Up to three lookups are tried while the result has no rows. The empty start
                ' array New String(-1, -1) has Length 0 and UBound -1, so a serial that stays
                ' empty creates no orders.
                While qeTry < 3 AndAlso res.Length = 0
                    res = dbGetAssemblyTransactions(serials(N))       ' serial of needed parts
                    qeTry += 1
                End While

                For K As Integer = 0 To UBound(res)
                    Dim thisLoc As String = ""
                    Dim thisDue As String = ""
                    ' thisLoc and thisDue are read after SetWoVals, which receives the row's
                    ' columns and the form's four dates. An empty location logs a skip instead of
                    ' creating an order.
                    SetWoVals(res(K, 4), res(K, 3), res(K, 9), thisLoc, thisDue, dtETA.Text, dtGlassProd.Text, dtBranchDel.Text, dtTransfer.Text)

                    If thisLoc <> "" Then
                        ' The per-row Try lets the remaining rows and serials continue after one
                        ' order fails. The failure is logged and recorded in stepFailed.
                        Try
                            CreateWorkOrder(res(K, 5), res(K, 1), res(K, 8), thisLoc, thisDue, res(K, 15), serials(N))
                        Catch ex As Exception
                            stepFailed = True
                            dbLogError(serials(N), "Failed WO", String.Format("nsid:{0} Item:{1} Error:{2}", res(K, 5), res(K, 1), ex.Message))
                        End Try
                    Else
                        dbLogError(serials(N), "Skipped WO", String.Format("nsid:{0} Item:{1} qty:{2} Loc:{3} Due:{4} SqFt:{5}", res(K, 5), res(K, 1), res(K, 8), thisLoc, thisDue, res(K, 15)))
                    End If
                Next
            Next
        Catch ex As Exception
            ' An error outside a single row is logged against the first serial and sets
            ' stepFailed.
            stepFailed = True
            dbLogError(serials(0), "Failed WO", ex.Message)
        End Try
    End Sub
End Class
