' Builds NetSuite sales, work and transfer orders from this form's fields, submits them through
' myService.add, and records the results locally. ProcessSalesOrder turns the form controls into
' custom field refs, header values and item lines drawn from the parallel BOMs and prices arrays.
' It then submits with up to three attempts and, on success or an after-submit error, stores
' SO_NSID and soNumber before calling SO_Complete to write one local record set per serial.
' CreateWorkOrder and CreateTransfer follow the same attempt loop for a single record and keep the
' new internal ID in searchID. GetCustomer refreshes the shared thisCust array that the sales
' order and its local records later read.
Imports QE_Creator.com.netsuite.webservices

Partial Public Class frmMultiSalesOrder
    Inherits Form

#Region "Variables"

    ''' <summary>
    ''' Clears searchID first, so code that reads it after the sales order step sees an empty value
    ''' rather than an ID left over from an earlier work or transfer order.
    ''' </summary>
    Private Sub ProcessSalesOrder()
        ssSO.Text = "Adding SO"
        Refresh()
        searchID = ""
        Dim salesOrder As New SalesOrder
        Dim customer As RecordRef = refRecord(txtCustomer.Text, RecordType.customer)
        ' The location comes from the first two characters of the tracking text, passed through
        ' Location_toLocations; SO_Complete stores the same two-character prefix as the ship-at
        ' value.
        Dim location As RecordRef = refRecord(Location_toLocations(_Left(tTracking.Text, 2)), RecordType.location)
        Dim lstCustomFields As New List(Of CustomFieldRef)
        Dim cfr_Tracking As StringCustomFieldRef = refStringCustomField("2533", tTracking.Text)
        lstCustomFields.Add(cfr_Tracking)
        Dim cfr_Builder As StringCustomFieldRef = refStringCustomField("1204", tBuilder.Text)
        lstCustomFields.Add(cfr_Builder)
        Dim cfrOrderDate As DateCustomFieldRef = refDateCustomField("2553", dtOrderDate.Text)
        lstCustomFields.Add(cfrOrderDate)
        ' The two tempered-glass dates are sent only when the temper panel is showing and dev is
        ' False; SO_Complete checks only the panel when it stores the same dates locally.
        If pnlTemper.Visible = True And dev = False Then
            Dim cfrFrontDraftDate As DateCustomFieldRef = refDateCustomField("3025", dtGlassProd.Text)
            lstCustomFields.Add(cfrFrontDraftDate)
            Dim cfrBackDraftDate As DateCustomFieldRef = refDateCustomField("3436", dtBranchDel.Text)
            lstCustomFields.Add(cfrBackDraftDate)
        End If
        ' All three order-type select fields are always added, even when a combo has nothing
        ' chosen, unlike the add-on fields below, which are skipped when their combo is at index
        ' 0.
        Dim orderTypeCF As ListOrRecordRef = refListOrRecord("291", orderTypeId(cmbOrderType1), "")
        Dim ordType1 As SelectCustomFieldRef = refSelectCustomField("2443", orderTypeCF)
        lstCustomFields.Add(ordType1)
        Dim oTcf2 As ListOrRecordRef = refListOrRecord("291", orderTypeId(cmbOrderType2), "")
        Dim ordType2 As SelectCustomFieldRef = refSelectCustomField("2444", oTcf2)
        lstCustomFields.Add(ordType2)
        Dim oTcf3 As ListOrRecordRef = refListOrRecord("291", orderTypeId(cmbOrderType3), "")
        Dim ordType3 As SelectCustomFieldRef = refSelectCustomField("2445", oTcf3)
        lstCustomFields.Add(ordType3)
        Dim manifest As StringCustomFieldRef = refStringCustomField("2595", txtManifest.Text)
        lstCustomFields.Add(manifest)
        Dim icnt As StringCustomFieldRef = refStringCustomField("2658", txtInternal.Text)
        lstCustomFields.Add(icnt)
        If cmbTransfer.Text = "Y" Then
            Dim transferDate As DateCustomFieldRef = refDateCustomField("2555", dtTransfer.Text)
            lstCustomFields.Add(transferDate)
        End If
        'Add-On Type 1
        If cmbAddon1.SelectedIndex > 0 Then
            Dim at1cf As ListOrRecordRef = refListOrRecord("315", addonTypeId(cmbAddon1), "")
            Dim addonType1 As SelectCustomFieldRef = refSelectCustomField("2654", at1cf)
            lstCustomFields.Add(addonType1)
        End If
        'Add-On Type 2
        If cmbAddon2.SelectedIndex > 0 Then
            Dim at2cf As ListOrRecordRef = refListOrRecord("315", addonTypeId(cmbAddon2), "")
            Dim addonType2 As SelectCustomFieldRef = refSelectCustomField("2655", at2cf)
            lstCustomFields.Add(addonType2)
        End If
        'ADD ON TYPE 3
        If cmbAddon3.SelectedIndex > 0 Then
            Dim at3cf As ListOrRecordRef = refListOrRecord("315", addonTypeId(cmbAddon3), "")
            Dim addonType3 As SelectCustomFieldRef = refSelectCustomField("2656", at3cf)
            lstCustomFields.Add(addonType3)
        End If
        'Project Checkbox
        If ckProject.Checked = True Then
            Dim prjct As BooleanCustomFieldRef = refBooleanCustomField("2650", ckProject.Checked)
            lstCustomFields.Add(prjct)
        End If
        'RMA
        If ckRMA.Checked = True Then
            Dim rma As BooleanCustomFieldRef = refBooleanCustomField("2407", ckRMA.Checked)
            lstCustomFields.Add(rma)
            ' The RMA reference pairs the internal ID in RMA_id with a display name built from
            ' txtRMA, for example "Return Authorization #" followed by the typed number.
            Dim rmacf As ListOrRecordRef = refListOrRecord("-30", RMA_id.Text, "Return Authorization #" & txtRMA.Text)
            Dim rmaRef As SelectCustomFieldRef = refSelectCustomField("2408", rmacf)
            lstCustomFields.Add(rmaRef)
        End If
        salesOrder.customFieldList = lstCustomFields.ToArray
        salesOrder.entity = customer


        Dim shipTo As New RecordRef
        ' CustAddressID returns "0" when the ship-to lookup fails, so this reference can point at
        ' internal ID "0".
        shipTo.internalId = CustAddressID()
        salesOrder.shipAddressList = shipTo

        salesOrder.tranDate = Now().ToShortDateString
        ' Each xxxSpecified flag must be True, or the XML serializer leaves the matching value out
        ' of the request.
        salesOrder.tranDateSpecified = True
        salesOrder.orderStatus = SalesOrderOrderStatus._pendingApproval
        salesOrder.location = location
        salesOrder.otherRefNum = tPO.Text.ToUpper
        salesOrder.shipDate = dtETA.Text
        salesOrder.shipDateSpecified = True
        ' A hand-typed ship-to address is sent only while the box is editable; the customer name
        ' in thisCust(2) becomes its first line, and override makes NetSuite use the text as
        ' given.
        If txtShipTo.ReadOnly = False Then
            Dim newAddress As New Address
            newAddress.addrText = thisCust(2) & vbNewLine & txtShipTo.Text
            newAddress.override = True
            newAddress.overrideSpecified = True
            salesOrder.shippingAddress = newAddress
        End If
        If ckCPU.Checked = True Then salesOrder.shipMethod = refRecord("718")
        Dim itemLst As New List(Of SalesOrderItem)
        Dim qeMarkup As RecordRef = refRecord("-1", RecordType.priceLevel)
        ' Creates one item line per BOM entry; prices(i) is read by the same index, so prices must
        ' hold at least as many entries as BOMs.
        For i = 0 To UBound(BOMs)
            Dim thisItem As RecordRef = refRecord(BOMs(i).InternalId)
            Dim salesItem As New SalesOrderItem
            salesItem.item = thisItem
            salesItem.quantity = BOMs(i).Qty
            salesItem.quantitySpecified = True
            salesItem.expectedShipDate = dtETA.Text
            salesItem.expectedShipDateSpecified = True
            salesItem.price = qeMarkup
            salesItem.rate = prices(i)
            itemLst.Add(salesItem)
        Next
        ' The delivery-charge line is added only when its box is visible and parses to more than
        ' zero; the rate is the box's raw text, with quantity 1.
        If txtDelCh.Visible = True And dbl(txtDelCh.Text) > 0 Then
            Dim thisItem As RecordRef = refRecord(2850)
            Dim salesItem As New SalesOrderItem
            salesItem.item = thisItem
            salesItem.quantity = 1
            salesItem.quantitySpecified = True
            salesItem.expectedShipDate = dtETA.Text
            salesItem.expectedShipDateSpecified = True
            salesItem.description = "JOBSITE DELIVERY CHARGE"
            salesItem.price = qeMarkup
            salesItem.rate = txtDelCh.Text
            itemLst.Add(salesItem)

        End If


        Dim itemslst1 As New SalesOrderItemList
        itemslst1.item = itemLst.ToArray
        salesOrder.itemList = itemslst1

        Dim writeResponse As New WriteResponse

        ' Makes up to three attempts, reconnecting and logging in before each one. Only an
        ' exception causes another attempt; a response that reports failure ends the loop at once.
        ' If the third attempt also throws, the method returns with no message and createdThis is
        ' left unchanged.
        For j = 1 To 3
            Try
                showStatus($"Create Sales Order :{vbNewLine}")
                OpenNS()
                LoginNetSuite()
                writeResponse = myService.add(salesOrder)
            Catch ex As Exception
                dbLogError(serials(0), "Create SO", $" try:{j} {ex.Message}")
                closeStatus()
                If j = 3 Then Exit Sub
                Continue For
            End Try
            Exit For
        Next

        closeStatus()

        ' SO_NSID and soNumber must be set before SO_Complete runs, because it shows SO_NSID and
        ' writes soNumber into each serial's local record.
        If writeResponse.status.isSuccess Then
            SO_NSID = CType(writeResponse.baseRef, RecordRef).internalId
            soNumber = GetSalesOrderNumber(SO_NSID, serials(0))
            logTransaction(serials(0), tTracking.Text, "S", buildAt(tLoc.Text), shipAt(tTracking.Text), SO_NSID, soNumber, 1, dtETA.Text, 0)
            SO_Complete()
        ElseIf errorAfterSubmit(writeResponse.status) Then
            SO_NSID = CType(writeResponse.baseRef, RecordRef).internalId
            soNumber = GetSalesOrderNumber(SO_NSID, serials(0))
            logTransaction(serials(0), tTracking.Text, "S", buildAt(tLoc.Text), shipAt(tTracking.Text), SO_NSID, soNumber, 1, dtETA.Text, 0)
            SO_Complete()
        Else
            ssSO.Text = "Import Failed"
            ' Only this branch sets createdThis to False; the completion path sets it to True.
            createdThis = False
            Dim errorMsg As String = GetStatusDetails(writeResponse.status, serials(0), "")
            MsgBox(errorMsg, MsgBoxStyle.Critical, "Import Failed")
        End If

    End Sub

    ''' <summary>
    ''' Writes the local order records for every serial. An exception part way through logs the
    ''' error and returns early, but still sets createdThis and disables btnImport because the
    ''' sales order already exists.
    ''' </summary>
    Private Sub SO_Complete()
        ssSO.Text = "Complete"
        TextBox1.Text &= vbNewLine & "Sales order created successfully" & vbNewLine & "Sales Order Internal ID=" & SO_NSID
        Try
            For ss = 0 To UBound(serials)
                Dim conf = dbConfig(serials(ss))
                Dim alum_def As String = IIf(conf(2) = 10, "Y", "")
                Dim steel_def As String = IIf(conf(2) = 2, "Y", "")
                ' BomNetPrice is the quote price; a zero falls back to the calculated price. For
                ' example, BomNetPrice 0 with prices(ss) 125 stores 125 with flag 0, while
                ' BomNetPrice 150 with prices(ss) 125 keeps 150 with flag 1.
                Dim salePrice As String = BOMs(ss).BomNetPrice 'Quote price'
                If salePrice = 0 Then salePrice = prices(ss)
                Dim isProject As String = IIf(ckProject.Checked = True, "1", "0")
                ' The transfer flag is always stored as "0" here, whatever cmbTransfer holds; the
                ' combo's text is passed separately to dbConfigOrdered.
                Dim isTransfer As String = 0
                ' Inside this loop, buildAt and shipAt are local two-character location prefixes,
                ' not the buildAt and shipAt functions called in ProcessSalesOrder.
                Dim buildAt As String = _Left(tLoc.Text, 2)
                Dim shipAt As String = _Left(tTracking.Text, 2)
                Dim dtTemperedGP As String = IIf(pnlTemper.Visible = True, dtGlassProd.Text, "")
                Dim dtTemperedBD As String = IIf(pnlTemper.Visible = True, dtBranchDel.Text, "")
                Dim isRMA As String = IIf(ckRMA.Checked = True, "1", "0")
                Dim isCPU As String = IIf(ckCPU.Checked = True, "1", "0")
                Dim rmaNote As String = txtRmaNote.Text
                Dim customerAddressInternalID As String = CustAddressID()
                ' Line breaks become ";;" so the address fits in one field. A customer name "N"
                ' with ship-to text "1 Main" and "Town" on two lines gives "N;;1 Main;;Town".
                Dim shipToAdrLine As String = thisCust(2) & ";;" & txtShipTo.Text.Replace(vbNewLine, ";;")
                Dim terms As String = thisCust(15)
                Dim creditLimit As String = thisCust(17)
                dbConfigOrdered(serials(ss), SO_NSID, tTracking.Text, dtETA.Text, cmbTransfer.Text, buildAt, dtTransfer.Text, alum_def, steel_def, txtLeadTimeDays.Text, cmbPriority.SelectedIndex, cmbLeadtimeAddon.SelectedIndex, isProject, txtInternal.Text, soNumber, isTransfer, dtTemperedGP, dtTemperedBD, isRMA, isCPU, rmaNote, customerAddressInternalID, shipToAdrLine, terms, creditLimit)
                dbConfigPrice(serials(ss), 4, salePrice, prices(ss), IIf(salePrice = prices(ss), 0, 1))
                dbUpdateGlassBranch(serials(ss), shipAt)
                incrementBuckets(serials(ss), False)

                ' A scan entry recording the build and ship prefixes is written only when a reason
                ' was given in bld_shp_reason.
                If bld_shp_reason.Trim <> "" Then logScan(serials(ss), tTracking.Text, $"Bld{_Left(tLoc.Text, 2)}/Shp{_Left(tTracking.Text, 2)} reason: {bld_shp_reason}")
            Next
        Catch ex As Exception
            dbLogError(serials(0), "qec.So_Complete", ex.Message)
            createdThis = True
            btnImport.Enabled = False
            Exit Sub
        End Try
        ' Project results and the first-order email run only if every serial in the loop was
        ' written without an exception.
        processProjectResults(ProjectResults, ProjectName, txtCustomer.Text)
        ' thisCust(19) equal to "1" marks the customer's first order and triggers the email for
        ' all serials.
        If thisCust(19) = "1" Then NewCustomerFirstOrder_Email(serials, -1)

        createdThis = True
        btnImport.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns the internal address ID from column 1 of CustAddress for the chosen ship-to row; any
    ''' exception, such as having no row selected, gives "0".
    ''' </summary>
    Private Function CustAddressID() As String
        Dim cID As String
        Try
            cID = CustAddress(cmbShipTo.SelectedIndex, 1)
        Catch ex As Exception
            cID = "0"
        End Try
        Return cID
    End Function

    ''' <summary>
    ''' Returns True at the first ERROR detail flagged afterSubmitFailed, after showing a message
    ''' with the full status details. Returns False when no detail matches or the list is empty.
    ''' </summary>
    Private Function errorAfterSubmit(Response As Status) As Boolean
        For x = 0 To Response.statusDetail.Length - 1
            If Response.statusDetail(x).type = StatusDetailType.ERROR Then
                If Response.statusDetail(x).afterSubmitFailed = True Then
                    MsgBox("Sales order imported successfully with errors AFTER the SO created" & vbNewLine & GetStatusDetails(Response, serials(0), "Y"), MsgBoxStyle.Information)
                    Return True
                End If
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Creates one firmed, released work order for the assembly nsid at the location given by the
    ''' first two characters of loc, due on the due date. On success it stores the new ID in
    ''' searchID and logs a "W" transaction.
    ''' </summary>
    Private Sub CreateWorkOrder(ByVal nsid As String, ByVal name As String, ByVal qty As String, ByVal loc As String, ByVal due As String, ByVal sqft As Single, ByVal thisSerial As String)
        ssSO.Text = "Adding WOs"
        Refresh()
        searchID = ""
        Dim wOrder As New WorkOrder
        Dim subsid(0) As RecordRef
        subsid(0) = New RecordRef
        ' Subsidiary internal ID "2" is fixed in this method and in CreateTransfer.
        subsid(0).internalId = "2"
        Dim location As RecordRef = refRecord(Location_toLocations(_Left(loc, 2)), RecordType.location)
        wOrder.subsidiary = subsid(0)
        wOrder.location = location
        wOrder.firmed = True
        wOrder.firmedSpecified = True
        wOrder.orderStatus = WorkOrderOrderStatus._released
        wOrder.orderStatusSpecified = True
        wOrder.quantity = qty
        wOrder.quantitySpecified = True
        wOrder.assemblyItem = refRecord(nsid)
        wOrder.endDate = due
        wOrder.endDateSpecified = True

        Dim writeResponse As New WriteResponse
        ' Uses the same attempt pattern as the sales order: only exceptions lead to another
        ' attempt, and three exceptions end the method silently with searchID still empty.
        For j = 1 To 3
            Try
                showStatus($"Create Work Order :{vbNewLine}{name}")
                OpenNS()
                LoginNetSuite()
                writeResponse = myService.add(wOrder)
            Catch ex As Exception
                dbLogError(serials(0), "Create WO", $"{name} try:{j} {ex.Message}")
                closeStatus()
                If j = 3 Then Exit Sub
                Continue For
            End Try
            Exit For
        Next

        closeStatus()

        ' Number lookup and logging are wrapped so that a failure there is logged against the
        ' serial instead of stopping the caller; the work order in NetSuite already exists at this
        ' point.
        Try

            If writeResponse.status.isSuccess Then
                searchID = CType(writeResponse.baseRef, RecordRef).internalId
                TextBox1.Text &= vbNewLine & "Work Order created successfully" & vbNewLine & "Internal ID=" & searchID
                Dim woNumber As String = GetWorkOrderNumber(searchID, thisSerial)
                logTransaction(thisSerial, name, "W", loc, shipAt(tTracking.Text), searchID, woNumber, qty, due, sqft)
            Else
                ' A rejected work order is only written to TextBox1, unlike the sales order
                ' failure, which shows a message box.
                TextBox1.Text &= vbNewLine & GetStatusDetails(writeResponse.status, serials(0), "")
            End If

        Catch ex As Exception
            dbLogError(thisSerial, "Log Created WO", $"{name} {ex.Message}")
        End Try
    End Sub

    ''' <summary>
    ''' Creates a one-line transfer order that ships the item nsid from the [from] location to the
    ''' [to] location. Both locations are mapped from their first two characters, and the line uses
    ''' item cost as the transfer cost.
    ''' </summary>
    Private Sub CreateTransfer(ByVal nsid As String, ByVal name As String, ByVal qty As String, ByVal [to] As String, ByVal [from] As String, ByVal due As String, ByVal sqft As Single, ByVal thisSerial As String)
        ssSO.Text = "Adding TOs"
        Refresh()
        searchID = ""
        Dim tOrder As New TransferOrder
        Dim subsid(0) As RecordRef
        subsid(0) = New RecordRef
        subsid(0).internalId = "2"
        Dim fromLoc As RecordRef = refRecord(Location_toLocations(_Left([from], 2)), RecordType.location)
        Dim toLoc As RecordRef = refRecord(Location_toLocations(_Left([to], 2)), RecordType.location)
        tOrder.subsidiary = subsid(0)
        tOrder.location = fromLoc
        tOrder.transferLocation = toLoc
        tOrder.useItemCostAsTransferCost = True
        tOrder.useItemCostAsTransferCostSpecified = True
        Dim toLst As New TransferOrderItemList
        ' Declared empty and then resized to hold exactly one line.
        Dim toItem(-1) As TransferOrderItem
        ReDim toItem(0)
        Dim itemRecord As RecordRef = refRecord(nsid)
        toItem(0) = New TransferOrderItem
        toItem(0).item = itemRecord
        toItem(0).quantity = qty
        toItem(0).quantitySpecified = True
        toItem(0).expectedShipDate = due
        toItem(0).expectedShipDateSpecified = True
        ' replaceAll tells NetSuite that this list is the complete set of lines for the order.
        toLst.replaceAll = True
        toLst.item = toItem
        tOrder.itemList = toLst

        Dim writeResponse As New WriteResponse
        For j = 1 To 3
            Try
                showStatus($"Create Transfer Order : {vbNewLine}{name}")
                OpenNS()
                LoginNetSuite()
                writeResponse = myService.add(tOrder)
            Catch ex As Exception
                dbLogError(serials(0), "Create TO", $"{name} try:{j} {ex.Message}")
                closeStatus()
                If j = 3 Then Exit Sub
                Continue For
            End Try
            Exit For
        Next

        closeStatus()

        Try

            If writeResponse.status.isSuccess Then
                searchID = CType(writeResponse.baseRef, RecordRef).internalId
                TextBox1.Text &= vbNewLine & "Transfer Order created successfully" & vbNewLine & "Internal ID=" & searchID
                Dim toNumber As String = GetTransferOrderNumber(searchID, thisSerial)
                ' The transaction is logged with [from] as the build location and [to] as the ship
                ' location, the same positions ProcessSalesOrder fills with buildAt and shipAt.
                logTransaction(thisSerial, name, "T", [from], [to], searchID, toNumber, qty, due, sqft)
            Else
                TextBox1.Text &= vbNewLine & GetStatusDetails(writeResponse.status, serials(0), "")
            End If

        Catch ex As Exception
            dbLogError(thisSerial, "Log Created TO", $"{name} {ex.Message}")
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Brackets the work with tStart and tStop; exceptions in between are swallowed, so tStop still
    ''' runs.
    ''' </summary>
    Private Sub btnCustomer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCustomer.Click
        tStart()
        Try
            Cursor.Current = Cursors.WaitCursor
            TextBox1.Text = "Getting Customer"
            Cursor.Current = Cursors.Default
        Catch ex As Exception
        End Try
        tStop()
    End Sub

    ''' <summary>
    ''' Reads the customer record once, with no further attempts, so an exception from the service
    ''' reaches the caller. ProcessCustomerResponse is given thisCust, and its result text is shown
    ''' either way.
    ''' </summary>
    Private Sub GetCustomer(ByVal nskey As String)
        Dim rCust As RecordRef = refRecord(nskey, RecordType.customer)
        Dim rCustResponse As ReadResponse

        OpenNS()
        LoginNetSuite()
        showStatus("Syncing Customer with NetSuite")
        rCustResponse = myService.get(rCust)
        closeStatus()

        If rCustResponse.status.isSuccess Then
            Dim cust As Customer = rCustResponse.record
            Dim custResult As String = ProcessCustomerResponse(cust, thisCust)
            ' A result beginning with "Error" is logged without that prefix line, and Panel1 is
            ' disabled so no order can be entered for this customer.
            If _Left(custResult, 5) = "Error" Then
                dbLogError(serials(0), "QEC", custResult.Replace("Error" & vbNewLine, ""))
                Panel1.Enabled = False
            End If
            TextBox1.Text = custResult
        Else
            TextBox1.Text = GetStatusDetails(rCustResponse.status, serials(0), "")
        End If
    End Sub

    ''' <summary>
    ''' Members take the values 0 to 8 in declared order, from serial through status.
    ''' </summary>
    Public Enum lvC
        serial
        master
        bmItm
        qty
        name
        desc
        price
        nsid
        status
    End Enum

    ''' <summary>
    ''' Members take the values 0 to 4 in declared order.
    ''' </summary>
    Public Enum searchRType
        assembly
        inventory
        customer
        salesOrder
        RMA
    End Enum

End Class
