''' <summary>
''' Drives the NetSuite web service for shop transactions. It creates assembly items, work orders,
''' transfer orders, fulfillments, receipts, builds, unbuilds and inventory transfers; it closes or
''' cancels orders; and it reads tranIds and item balances, recording successes through mDataSQL.
''' Almost every call follows one pattern: build the record, then make up to three tries of
''' showStatus, mSalesOrder.OpenNS, mSalesOrder.LoginNetSuite and one myService call. Each exception
''' is logged with its try number and closes the status form. Only exceptions are retried; a
''' response whose status is not a success is shown once through GetStatusDetails. The module shares
''' the frmStatus form and StatusParent, which prepNS sets along with the server name.
''' </summary>
Module mNetSuite
#Region " prepNS "

    ''' <summary>
    ''' Form that CenterForm centers against. While it is Nothing, CenterForm uses the working area
    ''' of the screen that holds the form instead.
    ''' </summary>
    Private StatusParent As Form

    ''' <summary>
    ''' Records owner for CenterForm, picks the server name from the Dev flag and opens the service
    ''' once behind the status form. nsServer is assigned before OpenNS so that the open sees the
    ''' chosen name; prodlogin stays unless Dev is set.
    ''' </summary>
    Public Sub prepNS(owner As Form)
        StatusParent = owner

        mSalesOrder.nsServer = "prodlogin"
        If Dev Then mSalesOrder.nsServer = "devlogin"

        showStatus("Opening NetSuite Communication")

        mSalesOrder.OpenNS()

        closeStatus()
    End Sub

    ''' <summary>
    ''' Shows frmStatus with txt and repaints it at once. Refresh matters because every caller
    ''' follows it with a blocking web service call on the same thread, which would otherwise leave
    ''' the label unpainted until the call returns.
    ''' </summary>
    Public Sub showStatus(txt As String)
        frmStatus.Show()
        frmStatus.lblStatus.Text = txt
        frmStatus.Refresh()
    End Sub

    ''' <summary>
    ''' Disposes the status form rather than hiding it, and swallows any exception from Dispose so
    ''' that closing the status never stops the caller's work. Callers run it after each failed try
    ''' and again after the retry loop, so it is called on forms already closed.
    ''' </summary>
    Public Sub closeStatus()
        Try
            frmStatus.Dispose()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Places frm in the middle of the parent's client area in screen coordinates. For example, a
    ''' parent client area at screen (100, 50) of 800 by 600 and a form of 300 by 200 give x = 100 +
    ''' 500 \ 2 = 350 and y = 50 + 400 \ 2 = 250.
    ''' </summary>
    Public Sub CenterForm(frm As Form)

        Dim rcParent As Rectangle
        If Not StatusParent Is Nothing Then
            rcParent = StatusParent.RectangleToScreen(StatusParent.ClientRectangle)
        Else
            rcParent = Screen.FromPoint(frm.Location).WorkingArea
        End If

        ' Integer division drops the odd pixel. A form larger than the area gets a negative
        ' half-difference and starts left of or above it: a 1000-wide form over an 800-wide area
        ' at Left 100 gives x = 100 + (-200) \ 2 = 0.
        Dim x As Integer = rcParent.Left + (rcParent.Width - frm.Width) \ 2
        Dim y As Integer = rcParent.Top + (rcParent.Height - frm.Height) \ 2
        frm.Location = New Point(x, y)

    End Sub

#End Region

#Region " Delete Trn "
    ''' <summary>
    ''' Removes or voids one NetSuite transaction chosen by its one-letter type code. T, W and S go
    ''' to the cancel functions, A returns True with no call, and the rest are deleted with a
    ''' deletion reason. The result is True only on a successful response; three exceptions, or a
    ''' failed status shown in a message box, give False.
    ''' </summary>
    Public Function DeleteTransaction(ByVal serial As String, ByVal NSID As String, ByVal TransType As String, ByVal Note As String, AssyNm As String) As Boolean
        ' Transfer, work and sales orders are closed or cancelled, not deleted. The method returns
        ' the result of that cancel here.
        If TransType = "T" Then
            Return cancelTransferOrder(serial, NSID, Note, AssyNm)
        ElseIf TransType = "W" Then
            Return cancelWorkOrder(serial, NSID, Note, AssyNm)
        ElseIf TransType = "S" Then
            Return cancelSalesOrder(serial, NSID, Note, AssyNm)
        ElseIf TransType = "A" Then
            ' Type A rows are the assembly items that addAssemblyItem logs; nothing is sent for
            ' them and the function reports success.
            Return True
        End If

        ' Every remaining code except B and I is deleted as an item fulfillment.
        Dim RecType As com.netsuite.webservices.RecordType = com.netsuite.webservices.RecordType.itemFulfillment
        If TransType = "B" Then RecType = com.netsuite.webservices.RecordType.assemblyBuild
        If TransType = "I" Then RecType = com.netsuite.webservices.RecordType.itemReceipt

        Dim rec As New com.netsuite.webservices.RecordRef
        rec = mSalesOrder.refRecord(NSID, RecType)

        ' The delete call takes this reason together with the record reference, and Note becomes
        ' its memo text.
        Dim reason As New com.netsuite.webservices.DeletionReason
        reason.deletionReasonCode = mSalesOrder.refRecord("0")
        reason.deletionReasonMemo = Note

        Dim response As New com.netsuite.webservices.WriteResponse

        ' Only an exception is retried. Each try reopens the service and logs in again before the
        ' delete, and any reply that arrives, successful or not, ends the loop. After the third
        ' exception the function returns False, and each try has been logged with its number, for
        ' example "try:2".
        For i = 1 To 3
            Try
                showStatus(String.Format("Processing : {0}{1}{2}", Note, vbCrLf, AssyNm))
                mSalesOrder.OpenNS()
                mSalesOrder.LoginNetSuite()
                response = mSalesOrder.myService.delete(rec, reason)
                Exit For
            Catch ex As Exception
                mDataSQL.dbLogError(serial, "Delete TRN", String.Format("{0} try:{1} {2}", AssyNm, i, ex.Message))
                ' The status form is closed on every failed try; the next try's showStatus brings
                ' it back.
                closeStatus()
                If i = 3 Then
                    Return False
                End If
            End Try
        Next i
        closeStatus()

        ' A failed status is not retried. GetStatusDetails turns it into the text shown to the
        ' user.
        If response.status.isSuccess Then
            Return True
        Else
            Dim ss As String = mSalesOrder.GetStatusDetails(response.status, serial, "")
            MsgBox(ss, MsgBoxStyle.Critical)
            Return False
        End If

    End Function
#End Region

#Region " Cancel Transfer Order "

    ''' <summary>
    ''' Closes a transfer order by reading it whole, marking every line closed and writing the whole
    ''' record back with update. A read whose status fails gives False before any write. An
    ''' exception during the read is not caught here and reaches the caller.
    ''' </summary>
    Public Function cancelTransferOrder(ByVal serial As String, ByVal NSID As String, ByVal Note As String, AssyNm As String) As Boolean
        Dim TO_tran As com.netsuite.webservices.TransferOrder
        TO_tran = GetTransferOrder(NSID, AssyNm)

        If TO_tran Is Nothing Then Return False

        ' isClosedSpecified must be set along with isClosed. In this serialized proxy, a
        ' value-type field is sent only when its Specified flag is True, so without the flag the
        ' lines would go out with no close request.
        For Each tOrder As com.netsuite.webservices.TransferOrderItem In TO_tran.itemList.item
            tOrder.isClosed = True
            tOrder.isClosedSpecified = True
        Next

        Dim response As New com.netsuite.webservices.WriteResponse

        For i = 1 To 3
            Try
                showStatus(String.Format("Processing : {0}{1}{2}", Note, vbCrLf, AssyNm))
                mSalesOrder.OpenNS()
                mSalesOrder.LoginNetSuite()
                response = mSalesOrder.myService.update(TO_tran)
                Exit For
            Catch ex As Exception
                mDataSQL.dbLogError(serial, "Close TO", String.Format("{0} try:{1} {2}", AssyNm, i, ex.Message))
                closeStatus()
                If i = 3 Then
                    Return False
                End If
            End Try
        Next i
        closeStatus()

        If response.status.isSuccess Then
            Return True
        Else
            Dim ss As String = mSalesOrder.GetStatusDetails(response.status, serial, "")
            MsgBox(ss, MsgBoxStyle.Critical)
            Return False
        End If

    End Function
    ''' <summary>
    ''' Reads the full transfer order for nskey, showing "Processing : Get " with Note, which
    ''' callers fill with the assembly name. It has no retry of its own and returns Nothing when the
    ''' read status fails, which the cancel code treats as failure.
    ''' </summary>
    Private Function GetTransferOrder(ByVal nskey As String, ByVal Note As String) As com.netsuite.webservices.TransferOrder
        Dim TransferOrderRecRef As com.netsuite.webservices.RecordRef
        TransferOrderRecRef = mSalesOrder.refRecord(nskey, com.netsuite.webservices.RecordType.transferOrder)

        mSalesOrder.OpenNS()
        mSalesOrder.LoginNetSuite()

        showStatus("Processing : Get " & Note)
        Dim poReadResp As com.netsuite.webservices.ReadResponse
        poReadResp = mSalesOrder.myService.get(TransferOrderRecRef)
        closeStatus()

        If poReadResp.status.isSuccess Then
            Dim TOTrans As com.netsuite.webservices.TransferOrder
            ' record is typed as the base Record, and the assignment converts it implicitly, so a
            ' record of another type would throw here.
            TOTrans = poReadResp.record
            Return TOTrans
        Else
            Return Nothing
        End If
    End Function
#End Region

#Region " cancel work order "
    ''' <summary>
    ''' Follows the same read, modify and update path as cancelTransferOrder, but cancels a work
    ''' order through its order status instead of line flags. It returns False when the order cannot
    ''' be read, on three exceptions, or on a failed status.
    ''' </summary>
    Public Function cancelWorkOrder(ByVal serial As String, ByVal NSID As String, ByVal Note As String, AssyNm As String) As Boolean
        Dim WOtran As com.netsuite.webservices.WorkOrder
        WOtran = GetWorkOrder(NSID, AssyNm)

        If WOtran Is Nothing Then Return False

        ' The status value goes out only because orderStatusSpecified is set on the next line.
        WOtran.orderStatus = com.netsuite.webservices.WorkOrderOrderStatus._cancelled
        WOtran.orderStatusSpecified = True

        Dim response As New com.netsuite.webservices.WriteResponse

        For i = 1 To 3
            Try
                showStatus(String.Format("Processing : {0}{1}{2}", Note, vbCrLf, AssyNm))

                mSalesOrder.OpenNS()
                mSalesOrder.LoginNetSuite()
                response = mSalesOrder.myService.update(WOtran)
                Exit For
            Catch ex As Exception
                mDataSQL.dbLogError(serial, "Close WO", String.Format("{0} try:{1} {2}", AssyNm, i, ex.Message))
                closeStatus()
                If i = 3 Then
                    Return False
                End If
            End Try
        Next i
        closeStatus()

        If response.status.isSuccess Then
            Return True
        Else
            Dim ss As String = mSalesOrder.GetStatusDetails(response.status, serial, "")
            MsgBox(ss, MsgBoxStyle.Critical)
            Return False
        End If
    End Function
    ''' <summary>
    ''' Work order counterpart of GetTransferOrder. BuildWorkOrder and closeWorkOrder also call it,
    ''' passing the order's tranId as Note so that the status form names it.
    ''' </summary>
    Private Function GetWorkOrder(nskey As String, ByVal Note As String) As com.netsuite.webservices.WorkOrder
        Dim WorkOrderRecRef As com.netsuite.webservices.RecordRef
        WorkOrderRecRef = mSalesOrder.refRecord(nskey, com.netsuite.webservices.RecordType.workOrder)

        mSalesOrder.OpenNS()
        mSalesOrder.LoginNetSuite()

        showStatus("Processing : Get " & Note)
        Dim poReadResp As com.netsuite.webservices.ReadResponse
        poReadResp = mSalesOrder.myService.get(WorkOrderRecRef)
        closeStatus()

        If poReadResp.status.isSuccess Then
            Dim WOTrans As com.netsuite.webservices.WorkOrder
            WOTrans = poReadResp.record
            Return WOTrans
        Else
            Return Nothing
        End If
    End Function
#End Region

#Region " Cancel Sales Order "

    ''' <summary>
    ''' Closes every line of the sales order, as cancelTransferOrder does for transfer lines. Only
    ''' the line flags change before the whole record is written back with update.
    ''' </summary>
    Public Function cancelSalesOrder(ByVal serial As String, ByVal NSID As String, ByVal Note As String, AssyNm As String) As Boolean

        Dim sOrder As com.netsuite.webservices.SalesOrder
        sOrder = GetSalesOrder(NSID, AssyNm)

        If sOrder Is Nothing Then Return False

        For Each sOrderItem As com.netsuite.webservices.SalesOrderItem In sOrder.itemList.item
            sOrderItem.isClosed = True
            sOrderItem.isClosedSpecified = True
        Next

        Dim response As New com.netsuite.webservices.WriteResponse

        For i = 1 To 3
            Try
                showStatus(String.Format("Processing : {0}{1}{2}", Note, vbCrLf, AssyNm))

                mSalesOrder.OpenNS()
                mSalesOrder.LoginNetSuite()
                response = mSalesOrder.myService.update(sOrder)
                Exit For
            Catch ex As Exception
                mDataSQL.dbLogError(serial, "Close SO", String.Format("{0} try:{1} {2}", AssyNm, i, ex.Message))
                closeStatus()
                If i = 3 Then
                    Return False
                End If
            End Try
        Next i
        closeStatus()

        If response.status.isSuccess Then
            Return True
        Else
            Dim ss As String = mSalesOrder.GetStatusDetails(response.status, serial, "")
            MsgBox(ss, MsgBoxStyle.Critical)
            Return False
        End If

    End Function
    ''' <summary>
    ''' Reads the sales order record for cancelSalesOrder and returns Nothing on a failed status,
    ''' with no retry.
    ''' </summary>
    Private Function GetSalesOrder(nskey As String, Note As String) As com.netsuite.webservices.SalesOrder
        Dim poRecRef As com.netsuite.webservices.RecordRef
        poRecRef = mSalesOrder.refRecord(nskey, com.netsuite.webservices.RecordType.salesOrder)

        mSalesOrder.OpenNS()
        mSalesOrder.LoginNetSuite()

        showStatus("Processing : Get " & Note)
        Dim poReadResp As com.netsuite.webservices.ReadResponse
        poReadResp = mSalesOrder.myService.get(poRecRef)
        closeStatus()

        If poReadResp.status.isSuccess Then
            Dim poTrans As com.netsuite.webservices.SalesOrder
            poTrans = poReadResp.record
            Return poTrans
        Else
            Return Nothing
        End If

    End Function
#End Region

#Region " Create Assembly "

    ''' <summary>
    ''' Turns a BOM into the arguments of the private overload: the quantity times UnitQty, the
    ''' weight and square footage computed from the BOM, a net price of "0", a component table, and
    ''' a tag parsed from the description.
    ''' </summary>
    Public Sub addAssemblyItem(ByVal serial As String, ByVal forLoc As String, ToLoc As String, bom As mGlobal.qeBOM)

        ' The product is stored as text, so a BOM Qty of 2 with a UnitQty of 3 gives "6".
        Dim qty As String = bom.Qty * UnitQty
        Dim part As String = bom.Name
        Dim desc As String = bom.Desc
        Dim ntprice As String = "0"
        Dim weight As String = BomWeight(bom)
        Dim sqft As Single = itemSqFt(bom, part)
        Dim components As String(,) = New String(1, -1) {}

        ' Holds one row per BOM line, with columns for internal id, quantity and description. The
        ' private overload reads only the first two. With an ItemCount of 0 the first dimension is
        ' empty and the member list sent is empty.
        ReDim components(bom.ItemCount - 1, 2)

        For i As Integer = 0 To bom.ItemCount - 1
            components(i, 0) = bom(i).internalId
            components(i, 1) = bom(i).Qty
            components(i, 2) = bom(i).Desc
        Next

        Dim Tag As String = ""

        ' The tag starts one character after "Tag:" and counts only when it begins with "G-". For
        ' example, "Frame Tag: G-12" gives InStr at the T, and Mid from five characters later
        ' yields "G-12", which is kept. "Frame Tag: X7" yields "X7" and leaves Tag blank.
        If InStr(bom.Desc, "Tag:") > 0 Then
            Dim sstag As String = Mid(bom.Desc, InStr(bom.Desc, "Tag:") + 5)
            If Left(sstag, 2) = "G-" Then Tag = sstag
        End If

        addAssemblyItem(serial, forLoc, ToLoc, qty, part, desc, weight, ntprice, components, sqft, Tag)

    End Sub

    ''' <summary>
    ''' Adds an assembly item with fixed subsidiary, account, tax and price-level references, a
    ''' one-price pricing matrix and a member list built from components. It then logs the item as
    ''' an "A" transaction with its new internal id. Three exceptions or a failed status end the
    ''' method with nothing logged to logTransaction.
    ''' </summary>
    Private Sub addAssemblyItem(ByVal serial As String, ByVal forLoc As String, ToLoc As String, qty As String, part As String, desc As String, weight As String, netprice As String, components As String(,), sqft As Single, tag As String)
        Dim str_assyid As String = ""

        Dim asyItem As New com.netsuite.webservices.AssemblyItem

        Dim assySub(0) As com.netsuite.webservices.RecordRef
        assySub(0) = New com.netsuite.webservices.RecordRef
        assySub(0).internalId = "2"

        Dim systemCash As New com.netsuite.webservices.RecordRef
        systemCash.internalId = "128"

        Dim systemBalance As New com.netsuite.webservices.RecordRef
        systemBalance.internalId = "143"

        Dim saleTaxCode As New com.netsuite.webservices.RecordRef
        saleTaxCode.internalId = "4575"

        Dim taxSch As New com.netsuite.webservices.RecordRef
        taxSch.internalId = "1"

        Dim currency As com.netsuite.webservices.RecordRef
        currency = mSalesOrder.refRecord("1", com.netsuite.webservices.RecordType.currency)


        Dim price_list(0) As com.netsuite.webservices.Price
        price_list(0) = New com.netsuite.webservices.Price
        ' Math.Round to two places rounds halves to even, so 2.125 would give 2.12; with the "0"
        ' passed by the public overload the price is 0.
        price_list(0).value = Math.Round(dbl(netprice), 2)
        price_list(0).valueSpecified = True

        Dim pricelevel As com.netsuite.webservices.RecordRef
        pricelevel = mSalesOrder.refRecord("1", com.netsuite.webservices.RecordType.priceLevel)

        Dim pricing_matrix(0) As com.netsuite.webservices.Pricing
        pricing_matrix(0) = New com.netsuite.webservices.Pricing
        pricing_matrix(0).currency = currency
        pricing_matrix(0).priceLevel = pricelevel
        pricing_matrix(0).priceList = price_list

        Dim pricingmatrix As New com.netsuite.webservices.PricingMatrix
        pricingmatrix.pricing = pricing_matrix
        pricingmatrix.replaceAll = False

        asyItem.itemId = part
        asyItem.displayName = desc
        asyItem.subsidiaryList = assySub
        asyItem.includeChildren = True
        asyItem.includeChildrenSpecified = True
        asyItem.description = desc

        asyItem.cogsAccount = systemCash
        asyItem.assetAccount = systemBalance
        asyItem.salesTaxCode = saleTaxCode
        asyItem.taxSchedule = taxSch

        asyItem.weight = weight
        asyItem.weightSpecified = True

        asyItem.isPhantom = False
        asyItem.isPhantomSpecified = True

        asyItem.isSpecialWorkOrderItem = False
        asyItem.isSpecialWorkOrderItemSpecified = True

        asyItem.pricingMatrix = pricingmatrix

        Dim memList As New com.netsuite.webservices.ItemMemberList
        Dim memItems(-1) As com.netsuite.webservices.ItemMember
        ' UBound without a rank argument gives the upper bound of the first dimension, so there is
        ' one member per component row.
        ReDim memItems(UBound(components))

        For i = 0 To UBound(components)
            Dim item1 As New com.netsuite.webservices.RecordRef
            item1.internalId = components(i, 0)
            memItems(i) = New com.netsuite.webservices.ItemMember
            ' CDbl converts the quantity text. A value that is not numeric throws here, before the
            ' retry loop, and the exception reaches the caller.
            memItems(i).quantity = CDbl(components(i, 1))
            memItems(i).quantitySpecified = True
            memItems(i).item = item1
        Next

        ' replaceAll True means the members sent form the item's whole component list.
        memList.replaceAll = True
        memList.itemMember = memItems

        asyItem.memberList = memList

        Dim response As New com.netsuite.webservices.WriteResponse

        For i = 1 To 3
            Try
                showStatus(String.Format("Create Assembly :{0}{1}", vbCrLf, part))

                mSalesOrder.OpenNS()
                mSalesOrder.LoginNetSuite()
                response = mSalesOrder.myService.add(asyItem)
                Exit For
            Catch ex As Exception
                mDataSQL.dbLogError(serial, "Create ASY", String.Format("{0} try:{1} {2}", part, i, ex.Message))
                closeStatus()
                ' After the third exception the method leaves with no signal to its caller; the
                ' error rows logged above are the only trace.
                If i = 3 Then Exit Sub
            End Try
        Next i
        closeStatus()

        If response.status.isSuccess Then
            str_assyid = CType(response.baseRef, com.netsuite.webservices.RecordRef).internalId
            ' Without a parsed tag, the part name is logged as the tag. With a tag, the text
            ' returned by mStockGlass.getStock_Glass for it is appended, so "G-12" is followed
            ' directly by that text.
            If tag = "" Then
                tag = part
            Else
                tag = tag & mStockGlass.getStock_Glass(tag)
            End If

            ' These "A" rows are the ones DeleteTransaction answers with True without calling
            ' NetSuite.
            mDataSQL.logTransaction(serial, part, "A", forLoc, ToLoc, str_assyid, tag, qty, "", sqft)
        Else
            MsgBox(mSalesOrder.GetStatusDetails(response.status, serial, ""))
        End If
    End Sub

#End Region

#Region " Create Work Order "

    ''' <summary>
    ''' Creates one work order for each assembly transaction row of the serial, using columns 5
    ''' (nsid), 1 (name), 8 (qty) and 15 (sqft). An exception on one row is logged and shown, and
    ''' the loop goes on to the next row.
    ''' </summary>
    Public Sub CreateWorkOrder(ByVal serial As String, ByVal forLoc As String, ByVal toLoc As String, start As String, due As String)
        Try
            Dim assys As String(,) = mDataSQL.dbGetAssemblyTransactions(serial)
            For i As Integer = 0 To UBound(assys)
                Try
                    CreateWorkOrder(serial, assys(i, 5), assys(i, 1), assys(i, 8), forLoc, toLoc, start, due, assys(i, 15))
                Catch ex As Exception
                    mDataSQL.dbLogError(serial, "Create WO", String.Format("{0} {1}", assys(i, 1), ex.Message))
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try
            Next
        Catch ex As Exception
            mDataSQL.dbLogError(serial, "Create WO", ex.Message)
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one firmed, released work order for qty of the assembly nsid at forloc, from start to
    ''' due. It then logs the order as a "W" transaction with its internal id, its tranId and sqft.
    ''' </summary>
    Private Sub CreateWorkOrder(ByVal serial As String, ByVal nsid As String, name As String, qty As String, forloc As String, toLoc As String, start As String, due As String, ByVal sqft As Single)

        Dim str_woid As String = ""

        Dim WorkOrder As New com.netsuite.webservices.WorkOrder
        Dim workOrder_subsidiary(0) As com.netsuite.webservices.RecordRef
        workOrder_subsidiary(0) = New com.netsuite.webservices.RecordRef
        workOrder_subsidiary(0).internalId = "2"

        Dim locationFrom As com.netsuite.webservices.RecordRef
        ' forloc goes to Location_toLocations whole here. The transfer and WIP methods pass only
        ' its first two characters.
        Dim locid As String = mSalesOrder.Location_toLocations(forloc)

        locationFrom = mSalesOrder.refRecord(locid, com.netsuite.webservices.RecordType.location)

        WorkOrder.subsidiary = workOrder_subsidiary(0)
        WorkOrder.location = locationFrom

        WorkOrder.firmed = True
        WorkOrder.firmedSpecified = True

        WorkOrder.orderStatus = com.netsuite.webservices.WorkOrderOrderStatus._released
        WorkOrder.orderStatusSpecified = True

        ' qty and the two date strings are converted implicitly to the proxy's numeric and date
        ' fields. Text that does not convert throws before the retry loop, and the public overload
        ' catches that per row.
        WorkOrder.quantity = qty
        WorkOrder.quantitySpecified = True

        WorkOrder.assemblyItem = mSalesOrder.refRecord(nsid)

        WorkOrder.startDate = start
        WorkOrder.startDateSpecified = True
        WorkOrder.endDate = due
        WorkOrder.endDateSpecified = True

        Dim response As New com.netsuite.webservices.WriteResponse

        For i = 1 To 3
            Try
                showStatus(String.Format("Create Work Order :{0}{1}", vbCrLf, name))

                mSalesOrder.OpenNS()
                mSalesOrder.LoginNetSuite()
                response = mSalesOrder.myService.add(WorkOrder)
                Exit For
            Catch ex As Exception
                mDataSQL.dbLogError(serial, "Create WO", String.Format("{0} try:{1} {2}", name, i, ex.Message))
                closeStatus()
                If i = 3 Then Exit Sub
            End Try
        Next i
        closeStatus()

        If response.status.isSuccess Then
            str_woid = CType(response.baseRef, com.netsuite.webservices.RecordRef).internalId
            ' The tranId comes from a second read through the one-argument GetWorkOrder. That read
            ' is outside the retry loop, and it returns "" when its status fails, so the row is
            ' then logged without an order number.
            mDataSQL.logTransaction(serial, name, "W", forloc, toLoc, str_woid, GetWorkOrder(str_woid), qty, due, sqft)
        Else
            MsgBox(mSalesOrder.GetStatusDetails(response.status, serial, ""))
        End If
    End Sub

    ''' <summary>
    ''' Returns the tranId of the work order, or "" when the read status fails. It shows no status
    ''' form, does not retry, and reads the full record just for this field.
    ''' </summary>
    Private Function GetWorkOrder(nskey As String) As String
        Dim poRecRef As com.netsuite.webservices.RecordRef
        poRecRef = mSalesOrder.refRecord(nskey, com.netsuite.webservices.RecordType.workOrder)

        mSalesOrder.OpenNS()
        mSalesOrder.LoginNetSuite()
        Dim poReadResp As com.netsuite.webservices.ReadResponse
        poReadResp = mSalesOrder.myService.get(poRecRef)

        If poReadResp.status.isSuccess Then
            Dim poTrans As com.netsuite.webservices.WorkOrder
            poTrans = poReadResp.record
            Return poTrans.tranId
        Else
            Return ""
        End If
    End Function

#End Region

#Region " Create Transfer "

    ''' <summary>
    ''' Creates one transfer order for each assembly transaction row, using the same columns as
    ''' CreateWorkOrder. An exception on one row is logged and shown, and the loop goes on.
    ''' </summary>
    Public Sub CreateTransfer(ByVal serial As String, ByVal forLoc As String, ByVal toLoc As String, due As String)
        Try
            Dim assys As String(,) = mDataSQL.dbGetAssemblyTransactions(serial)
            For i As Integer = 0 To UBound(assys)
                Try
                    CreateTransfer(serial, assys(i, 5), assys(i, 1), assys(i, 8), forLoc, toLoc, due, assys(i, 15))
                Catch ex As Exception
                    mDataSQL.dbLogError(serial, "Create TO", String.Format("{0} {1}", assys(i, 1), ex.Message))
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try
            Next
        Catch ex As Exception
            mDataSQL.dbLogError(serial, "Create TO", ex.Message)
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a one-line transfer order for qty of item nsid, from the plant in from to the plant in
    ''' to, with due as the expected ship date. It then logs the order as a "T" transaction with its
    ''' internal id and tranId.
    ''' </summary>
    Private Sub CreateTransfer(ByVal serial As String, ByVal nsid As String, name As String, qty As String, from As String, [to] As String, ByVal due As String, ByVal sqft As Single)
        Dim str_toid As String = ""
        Dim transfer_Order As New com.netsuite.webservices.TransferOrder

        Dim to_subsidiary(0) As com.netsuite.webservices.RecordRef
        to_subsidiary(0) = New com.netsuite.webservices.RecordRef
        to_subsidiary(0).internalId = "2"

        Dim fromlocation As com.netsuite.webservices.RecordRef
        ' Only the first two characters choose the location, so "01-Plant" and "01" map to the
        ' same place.
        Dim locationid As String = mSalesOrder.Location_toLocations(mGlobal._Left(from, 2))
        fromlocation = mSalesOrder.refRecord(locationid, com.netsuite.webservices.RecordType.location)

        Dim tolocation As com.netsuite.webservices.RecordRef
        locationid = mSalesOrder.Location_toLocations(mGlobal._Left([to], 2))
        tolocation = mSalesOrder.refRecord(locationid, com.netsuite.webservices.RecordType.location)

        transfer_Order.subsidiary = to_subsidiary(0)
        ' location is the sending plant and transferLocation the receiving one.
        transfer_Order.location = fromlocation
        transfer_Order.transferLocation = tolocation

        transfer_Order.useItemCostAsTransferCost = True
        transfer_Order.useItemCostAsTransferCostSpecified = True

        Dim transferItemList As New com.netsuite.webservices.TransferOrderItemList

        Dim transfer_Item(-1) As com.netsuite.webservices.TransferOrderItem
        ReDim transfer_Item(0)

        Dim itm As com.netsuite.webservices.RecordRef
        itm = mSalesOrder.refRecord(nsid)
        transfer_Item(0) = New com.netsuite.webservices.TransferOrderItem
        transfer_Item(0).item = itm
        ' qty and due are converted implicitly, so text that does not convert throws before any
        ' call and is caught per row by the public CreateTransfer.
        transfer_Item(0).quantity = qty
        transfer_Item(0).quantitySpecified = True
        transfer_Item(0).expectedShipDate = due
        transfer_Item(0).expectedShipDateSpecified = True


        transferItemList.replaceAll = True
        transferItemList.item = transfer_Item

        transfer_Order.itemList = transferItemList

        Dim response As New com.netsuite.webservices.WriteResponse

        For i = 1 To 3
            Try
                showStatus(String.Format("Create Transfer Order : {0}{1}", vbCrLf, name))

                mSalesOrder.OpenNS()
                mSalesOrder.LoginNetSuite()
                response = mSalesOrder.myService.add(transfer_Order)
                Exit For
            Catch ex As Exception
                mDataSQL.dbLogError(serial, "Create TO", String.Format("{0} try:{1} {2}", name, i, ex.Message))
                closeStatus()

                If i = 3 Then Exit Sub
            End Try
        Next i

        closeStatus()

        If response.status.isSuccess Then
            str_toid = CType(response.baseRef, com.netsuite.webservices.RecordRef).internalId
            ' The one-argument GetTransferOrder supplies the tranId. It runs outside the retry
            ' loop and returns "" on a failed read.
            mDataSQL.logTransaction(serial, name, "T", from, [to], str_toid, GetTransferOrder(str_toid), qty, due, sqft)
        Else
            MsgBox(mSalesOrder.GetStatusDetails(response.status, serial, ""))
        End If

    End Sub

    ''' <summary>
    ''' Builds one transfer order that moves every BOM line's item and quantity between the two
    ''' plants, with a memo naming the materials, the destination and the serial. It is logged once
    ''' under the BOM name with quantity 1 and square footage 0, however many lines it carries.
    ''' </summary>
    Public Sub CreatePCTransfer(ByVal serial As String, bom As mGlobal.qeBOM, ByVal from As String, ByVal [to] As String, due As String, Optional ByVal materials As String = "Powdercoat Materials")
        Dim str_toid As String = ""
        Dim transfer_Order As New com.netsuite.webservices.TransferOrder

        Dim to_subsidiary(0) As com.netsuite.webservices.RecordRef
        to_subsidiary(0) = New com.netsuite.webservices.RecordRef
        to_subsidiary(0).internalId = "2"

        Dim fromlocation As com.netsuite.webservices.RecordRef
        Dim locationid As String = mSalesOrder.Location_toLocations(mGlobal._Left(from, 2))
        fromlocation = mSalesOrder.refRecord(locationid, com.netsuite.webservices.RecordType.location)

        Dim tolocation As com.netsuite.webservices.RecordRef
        locationid = mSalesOrder.Location_toLocations(mGlobal._Left([to], 2))
        tolocation = mSalesOrder.refRecord(locationid, com.netsuite.webservices.RecordType.location)

        transfer_Order.subsidiary = to_subsidiary(0)
        transfer_Order.location = fromlocation
        transfer_Order.transferLocation = tolocation

        transfer_Order.useItemCostAsTransferCost = True
        transfer_Order.useItemCostAsTransferCostSpecified = True

        ' The placeholders are used out of order: materials "Powdercoat Materials", [to] "02" and
        ' serial "1234" give "Powdercoat Materials for 02-1234".
        transfer_Order.memo = String.Format("{2} for {0}-{1}", [to], serial, materials)

        Dim transferItemList As New com.netsuite.webservices.TransferOrderItemList

        Dim transfer_Item(-1) As com.netsuite.webservices.TransferOrderItem
        ' A BOM with no items gives an empty line array, and that empty order is still sent.
        ReDim transfer_Item(bom.ItemCount - 1)

        For i As Integer = 0 To bom.ItemCount - 1
            Dim itm As com.netsuite.webservices.RecordRef = mSalesOrder.refRecord(bom(i).internalId)
            transfer_Item(i) = New com.netsuite.webservices.TransferOrderItem
            transfer_Item(i).item = itm
            transfer_Item(i).quantity = bom(i).Qty
            transfer_Item(i).quantitySpecified = True
            transfer_Item(i).expectedShipDate = due
            transfer_Item(i).expectedShipDateSpecified = True
        Next

        transferItemList.replaceAll = True
        transferItemList.item = transfer_Item

        transfer_Order.itemList = transferItemList

        Dim response As New com.netsuite.webservices.WriteResponse

        For i = 1 To 3
            Try
                showStatus(String.Format("Create Transfer Order : {0}{1}", vbCrLf, bom.Name))
                mSalesOrder.OpenNS()
                mSalesOrder.LoginNetSuite()
                response = mSalesOrder.myService.add(transfer_Order)
                Exit For
            Catch ex As Exception
                mDataSQL.dbLogError(serial, "Create TO", String.Format("{0} try:{1} {2}", bom.Name, i, ex.Message))
                closeStatus()

                If i = 3 Then Exit Sub
            End Try
        Next i
        closeStatus()

        If response.status.isSuccess Then
            str_toid = CType(response.baseRef, com.netsuite.webservices.RecordRef).internalId
            mDataSQL.logTransaction(serial, bom.Name, "T", from, [to], str_toid, GetTransferOrder(str_toid), 1, due, 0)
        Else
            MsgBox(mSalesOrder.GetStatusDetails(response.status, serial, ""))
        End If
    End Sub

    ''' <summary>
    ''' The ripped metal of a configuration moved to the plant that processes it, as the powder coat
    ''' transfer does.
    ''' </summary>
    Public Sub CreateRipTransfer(ByVal serial As String, bom As mGlobal.qeBOM, ByVal from As String, ByVal [to] As String, due As String)
        ' Reuses the powder coat transfer unchanged, with only the memo's materials text set to
        ' "Ripped Metal".
        CreatePCTransfer(serial, bom, from, [to], due, "Ripped Metal")
    End Sub

    ''' <summary>
    ''' Returns the tranId of the transfer order, or "" on a failed read, without a status form or
    ''' retries.
    ''' </summary>
    Private Function GetTransferOrder(nskey As String) As String
        Dim poRecRef As com.netsuite.webservices.RecordRef
        poRecRef = mSalesOrder.refRecord(nskey, com.netsuite.webservices.RecordType.transferOrder)

        mSalesOrder.OpenNS()
        mSalesOrder.LoginNetSuite()
        Dim poReadResp As com.netsuite.webservices.ReadResponse
        poReadResp = mSalesOrder.myService.get(poRecRef)

        If poReadResp.status.isSuccess Then
            Dim poTrans As com.netsuite.webservices.TransferOrder
            poTrans = poReadResp.record
            Return poTrans.tranId
        Else
            Return ""
        End If
    End Function

#End Region

#Region " Fulfill Transfer "

    ''' <summary>
    ''' Fulfills a transfer order by adding an item fulfillment created from it, then logs the
    ''' fulfillment as type "O" and updates three local rows. In tr, the transaction row, index 0 is
    ''' the serial, 6 is the note shown in the status, and 3 and 4 are logged as the from and to
    ''' locations.
    ''' </summary>
    Public Function FulFillTransferComplete(ByVal assyName As String, ByVal assy_NsID As String, ByVal loc As String, TO_NsID As String, qty As Integer, tr As String(), ByVal rack As String) As Boolean
        Dim fulfillFromTransfer As New com.netsuite.webservices.ItemFulfillment

        Dim serial As String = tr(0)
        Dim note As String = tr(6)

        Dim recRef As com.netsuite.webservices.RecordRef
        recRef = mSalesOrder.refRecord(TO_NsID, com.netsuite.webservices.RecordType.transferOrder)
        ' Only createdFrom is set. qty, loc and rack are not sent to NetSuite; they are used only
        ' in the local updates after success.
        fulfillFromTransfer.createdFrom = recRef

        Dim response As New com.netsuite.webservices.WriteResponse

        For i = 1 To 3
            Try
                showStatus(String.Format("Generating Fulfillment : {0}{1}{2}", note, vbCrLf, assyName))
                mSalesOrder.OpenNS()
                mSalesOrder.LoginNetSuite()
                response = mSalesOrder.myService.add(fulfillFromTransfer)
                Exit For
            Catch ex As Exception
                mDataSQL.dbLogError(serial, "Fulfill TO", String.Format("{0} try:{1} {2}", assyName, i, ex.Message))
                closeStatus()

                If i = 3 Then
                    Return False
                End If
            End Try
        Next i
        closeStatus()

        If response.status.isSuccess Then
            Dim ff_id As String = CType(response.baseRef, com.netsuite.webservices.RecordRef).internalId
            mDataSQL.logTransaction(serial, assyName, "O", tr(3), tr(4), ff_id, "1", qty, "", 0)

            ' The fulfillment row and the transfer order row get qty at loc, and the assembly row
            ' gets 0, all with the rack. ReceiveTransferComplete differs only in giving the
            ' transfer order row 0.
            mDataSQL.dbUpdateTransaction(ff_id, loc, qty, rack)
            mDataSQL.dbUpdateTransaction(assy_NsID, loc, 0, rack)
            mDataSQL.dbUpdateTransaction(TO_NsID, loc, qty, rack)
            Return True
        Else
            ' Unlike the create methods, a failed status here is also written to the error log
            ' under the serial from tr, and the message box title names the assembly.
            Dim ss As String = mSalesOrder.GetStatusDetails(response.status, "", "")
            mDataSQL.dbLogError(serial, "Fulfill TO", String.Format("{0}: {1}", assyName, ss))
            MsgBox(ss, MsgBoxStyle.Critical, String.Format("{0}: Transfer", assyName))
            Return False
        End If
    End Function

#End Region

#Region " Receive Transfer "

    ''' <summary>
    ''' Receiving counterpart of FulFillTransferComplete: it adds an item receipt created from the
    ''' transfer order, logs it as type "I", and returns True only after the local updates.
    ''' </summary>
    Public Function ReceiveTransferComplete(ByVal assyName As String, ByVal assy_NsID As String, ByVal loc As String, TO_NsID As String, qty As Integer, tr As String(), rack As String) As Boolean

        Dim serial As String = tr(0)
        Dim note As String = tr(6)

        ' As with the fulfillment, only createdFrom is set, so qty and rack reach only the local
        ' rows.
        Dim fromReceiptTransfer As New com.netsuite.webservices.ItemReceipt

        Dim recRef As com.netsuite.webservices.RecordRef
        recRef = mSalesOrder.refRecord(TO_NsID, com.netsuite.webservices.RecordType.transferOrder)

        fromReceiptTransfer.createdFrom = recRef

        Dim response As New com.netsuite.webservices.WriteResponse

        For i = 1 To 3
            Try
                showStatus(String.Format("Generating Receipt : {0}{1}{2}", note, vbCrLf, assyName))
                mSalesOrder.OpenNS()
                mSalesOrder.LoginNetSuite()
                response = mSalesOrder.myService.add(fromReceiptTransfer)
                Exit For
            Catch ex As Exception
                mDataSQL.dbLogError(serial, "Receive TO", String.Format("{0} try:{1} {2}", assyName, i, ex.Message))
                closeStatus()
                If i = 3 Then
                    Return False
                End If
            End Try
        Next i
        closeStatus()

        If response.status.isSuccess Then
            Dim ff_id As String = CType(response.baseRef, com.netsuite.webservices.RecordRef).internalId
            mDataSQL.logTransaction(serial, assyName, "I", tr(3), tr(4), ff_id, "1", qty, "", 0)

            ' The transfer order row is set to 0 here, whereas the fulfillment set it to qty.
            mDataSQL.dbUpdateTransaction(ff_id, loc, qty, rack)
            mDataSQL.dbUpdateTransaction(assy_NsID, loc, 0, rack)
            mDataSQL.dbUpdateTransaction(TO_NsID, loc, 0, rack)
            Return True
        Else
            Dim ss As String = mSalesOrder.GetStatusDetails(response.status, "", "")
            mDataSQL.dbLogError(serial, "Receive TO", String.Format("{0}: {1}", assyName, ss))
            MsgBox(ss, MsgBoxStyle.Critical, String.Format("{0}: Receive", assyName))
            Return False
        End If

    End Function

#End Region

#Region " WIP Balance "

    ''' <summary>
    ''' Items whose item id starts with the WIP category code (WA, ES, EM, DF, KT), read page by
    ''' page with their location sublists. After three exceptions the list is empty; a failed
    ''' status is shown and the pages read so far are returned.
    ''' </summary>
    Public Function getAssemblyBalance(ByVal filter As String) As com.netsuite.webservices.Record()
        Dim recs As New List(Of com.netsuite.webservices.Record)

        Dim search As New com.netsuite.webservices.ItemSearchBasic
        search.itemId = New com.netsuite.webservices.SearchStringField
        search.itemId.operator = com.netsuite.webservices.SearchStringFieldOperator.startsWith
        search.itemId.operatorSpecified = True
        search.itemId.searchValue = filter

        Dim results As New com.netsuite.webservices.SearchResult

        For i = 1 To 3
            Try
                showStatus(String.Format("Review NetSuite Stock : {0}{1}", vbCrLf, filter))
                ' recs is cleared at the start of each try, so pages read before an exception are
                ' not added twice when the search starts over.
                recs.Clear()
                mSalesOrder.OpenNS()
                mSalesOrder.LoginNetSuite()
                ' The balances are in the locations sublist, which a body-fields-only search leaves
                ' out.
                mSalesOrder.myService.searchPreferences.bodyFieldsOnly = False
                results = mSalesOrder.myService.search(search)

                ' The first page comes from search and later pages from searchMoreWithId. With
                ' totalPages 3, page 1 is added, then pages 2 and 3 are fetched and added, and the
                ' loop exits at page 3. With totalPages 0, it exits after page 1.
                Dim page As Integer = 1
                Do While results.status.isSuccess
                    If results.recordList IsNot Nothing Then recs.AddRange(results.recordList)
                    If page >= results.totalPages Then Exit Do
                    page += 1
                    results = mSalesOrder.myService.searchMoreWithId(results.searchId, page)
                Loop
                Exit For
            Catch ex As Exception
                ' Errors are logged under serial "500", the value every WIP method in this module
                ' uses.
                mDataSQL.dbLogError("500", "WIP Balance", String.Format("{0} try:{1} {2}", filter, i, ex.Message))
                closeStatus()
                If i = 3 Then Return New com.netsuite.webservices.Record() {}
            End Try
        Next i
        closeStatus()

        ' A page whose status failed ends the paging. Its details are shown, and the pages read
        ' before it are still returned.
        If Not results.status.isSuccess Then MsgBox(mSalesOrder.GetStatusDetails(results.status, "500", ""))
        Return recs.ToArray
    End Function

    ''' <summary>
    ''' One row per assembly or inventory item and one level per location of that item. Fields:
    ''' 0 internal id, 1 item id, 2 description, 3 location, 4 on hand, 5 back ordered, 6 on order,
    ''' 7 reorder point, 8 True when the level is left out of the list: a location other than loc
    ''' (compared by its first two characters, "01-Sarasota" gives "01"), or a blank level where an
    ''' item has fewer locations than the others. With loc "" every location is kept. Kept levels
    ''' come first, so level 0 carries the part and description that the list shows.
    ''' </summary>
    Public Function getAssemblyBalance(ByVal recs As com.netsuite.webservices.Record(), ByVal loc As String) As String(,,)
        ' Holds one list per kept record, each list holding that item's levels as nine-field
        ' string arrays from balanceLevel.
        Dim items As New List(Of List(Of String()))

        For Each rec As com.netsuite.webservices.Record In recs
            Dim lvls As New List(Of String())
            If TypeOf rec Is com.netsuite.webservices.AssemblyItem Then
                Dim asy As com.netsuite.webservices.AssemblyItem = rec
                If asy.locationsList IsNot Nothing AndAlso asy.locationsList.locations IsNot Nothing Then
                    For Each l As com.netsuite.webservices.AssemblyItemLocations In asy.locationsList.locations
                        lvls.Add(balanceLevel(asy.internalId, asy.itemId, If(asy.description, asy.displayName), l.location, l.quantityOnHand, l.quantityBackOrdered, l.quantityOnOrder, l.reorderPoint, loc))
                    Next
                End If
                ' An item with no location sublist still gets one level, with a blank location and
                ' zero quantities. balanceLevel hides that level, but the item keeps its row.
                If lvls.Count = 0 Then lvls.Add(balanceLevel(asy.internalId, asy.itemId, If(asy.description, asy.displayName), "", 0, 0, 0, 0, loc))
            ElseIf TypeOf rec Is com.netsuite.webservices.InventoryItem Then
                Dim inv As com.netsuite.webservices.InventoryItem = rec
                If inv.locationsList IsNot Nothing AndAlso inv.locationsList.locations IsNot Nothing Then
                    For Each l As com.netsuite.webservices.InventoryItemLocations In inv.locationsList.locations
                        lvls.Add(balanceLevel(inv.internalId, inv.itemId, If(inv.description, inv.displayName), l.location, l.quantityOnHand, l.quantityBackOrdered, l.quantityOnOrder, l.reorderPoint, loc))
                    Next
                End If
                If lvls.Count = 0 Then lvls.Add(balanceLevel(inv.internalId, inv.itemId, If(inv.description, inv.displayName), "", 0, 0, 0, 0, loc))
            Else
                ' Records other than assembly and inventory items get no row.
                Continue For
            End If
            ' OrderBy is stable, so kept levels stay in NetSuite's order ahead of the others.
            items.Add(lvls.OrderBy(Function(r) CBool(r(8))).ToList)
        Next

        ' With no assembly or inventory items, the result is an array with zero length in every
        ' dimension.
        If items.Count = 0 Then Return New String(-1, -1, -1) {}

        ' Every row is padded to the largest level count. If one item has three levels and another
        ' has one, levels is 3, and the second item's levels 1 and 2 copy its level 0 values.
        Dim levels As Integer = items.Max(Function(r) r.Count)
        Dim bal(items.Count - 1, levels - 1, 8) As String
        For row As Integer = 0 To items.Count - 1
            For lvl As Integer = 0 To levels - 1
                Dim lv As String() = items(row)(Math.Min(lvl, items(row).Count - 1))
                For f As Integer = 0 To 8
                    bal(row, lvl, f) = lv(f)
                Next
                ' Padded levels are forced hidden by writing "True" into field 8, even when the
                ' copied level was kept.
                If lvl >= items(row).Count Then bal(row, lvl, 8) = True.ToString
            Next
        Next
        Return bal
    End Function

    ''' <summary>
    ''' Builds one level's nine text fields. The quantities become text by implicit conversion, so
    ''' 12.5 gives "12.5". For example, location "03-Plant" with loc "01" is hidden, the same
    ''' location with loc "03" or "" is kept, and a blank location is always hidden.
    ''' </summary>
    Private Function balanceLevel(id As String, part As String, desc As String, location As String, oh As Double, bo As Double, oo As Double, ro As Double, loc As String) As String()
        Dim hide As Boolean = location = "" OrElse (loc <> "" AndAlso mGlobal._Left(location, 2) <> mGlobal._Left(loc, 2))
        Return New String() {id, part, desc, location, oh, bo, oo, ro, hide.ToString}
    End Function

#End Region

#Region " WIP Work Order "

    ''' <summary>
    ''' Creates a firmed, released work order for qty of the assembly at loc (a plant code such as
    ''' "01"), started today and due on due, and logs it as open WIP work (serial 500, type W,
    ''' nothing built yet) so that the build form lists it. Returns False when it was not created.
    ''' </summary>
    Public Function CreateWIPWorkOrder(ByVal nsid As String, ByVal name As String, ByVal qty As String, ByVal loc As String, ByVal due As String) As Boolean
        Dim WorkOrder As New com.netsuite.webservices.WorkOrder

        Dim workOrder_subsidiary As New com.netsuite.webservices.RecordRef
        workOrder_subsidiary.internalId = "2"

        ' Unlike the private CreateWorkOrder, loc is cut to its first two characters before the
        ' location lookup.
        Dim locid As String = mSalesOrder.Location_toLocations(mGlobal._Left(loc, 2))
        WorkOrder.subsidiary = workOrder_subsidiary
        WorkOrder.location = mSalesOrder.refRecord(locid, com.netsuite.webservices.RecordType.location)

        WorkOrder.firmed = True
        WorkOrder.firmedSpecified = True

        WorkOrder.orderStatus = com.netsuite.webservices.WorkOrderOrderStatus._released
        WorkOrder.orderStatusSpecified = True

        WorkOrder.quantity = qty
        WorkOrder.quantitySpecified = True

        WorkOrder.assemblyItem = mSalesOrder.refRecord(nsid)

        ' Today has no time part, so the order starts at midnight of the current day.
        WorkOrder.startDate = Today
        WorkOrder.startDateSpecified = True
        WorkOrder.endDate = due
        WorkOrder.endDateSpecified = True

        Dim response As New com.netsuite.webservices.WriteResponse

        For i = 1 To 3
            Try
                showStatus(String.Format("Create Work Order :{0}{1}", vbCrLf, name))

                mSalesOrder.OpenNS()
                mSalesOrder.LoginNetSuite()
                response = mSalesOrder.myService.add(WorkOrder)
                Exit For
            Catch ex As Exception
                mDataSQL.dbLogError("500", "Create WIP WO", String.Format("{0} try:{1} {2}", name, i, ex.Message))
                closeStatus()
                If i = 3 Then Return False
            End Try
        Next i
        closeStatus()

        If response.status.isSuccess Then
            Dim str_woid As String = CType(response.baseRef, com.netsuite.webservices.RecordRef).internalId
            ' The tranId read happens after the add and outside the retry loop. An exception there
            ' reaches the caller after the order already exists in NetSuite, and a failed read
            ' logs an empty tranId.
            mDataSQL.dblogTransaction("500", name, "W", loc, loc, str_woid, GetWorkOrder(str_woid), qty, "W", 0, 0, due, "")
            Return True
        Else
            MsgBox(mSalesOrder.GetStatusDetails(response.status, "500", ""))
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds qty of the work order: an assembly build created from it, for its assembly, at its
    ''' location. bdid gets the build's internal id; the caller logs it.
    ''' </summary>
    Public Function BuildWorkOrder(ByVal name As String, ByVal woNsId As String, ByVal woId As String, ByVal qty As Integer, ByRef bdid As String) As Boolean
        ' The order is read first so that the build can copy its subsidiary, assembly item and
        ' location. A failed read gives False with nothing added.
        Dim WOtran As com.netsuite.webservices.WorkOrder
        WOtran = GetWorkOrder(woNsId, woId)

        If WOtran Is Nothing Then Return False

        Dim build As New com.netsuite.webservices.AssemblyBuild
        build.subsidiary = WOtran.subsidiary
        ' createdFrom ties the build to the work order so it counts against that order.
        build.createdFrom = mSalesOrder.refRecord(woNsId, com.netsuite.webservices.RecordType.workOrder)
        build.item = WOtran.assemblyItem
        build.location = WOtran.location
        build.quantity = qty
        build.quantitySpecified = True

        Return addAssemblyBuild(build, name, woId, bdid)
    End Function

    ''' <summary>
    ''' Builds qty of the assembly at loc without a work order, for quantities built beyond it.
    ''' bdid gets the build's internal id.
    ''' </summary>
    Public Function BuildAssembly(ByVal name As String, ByVal asyId As String, ByVal loc As String, ByVal qty As Integer, ByRef bdid As String) As Boolean
        Dim build As New com.netsuite.webservices.AssemblyBuild

        Dim build_subsidiary As New com.netsuite.webservices.RecordRef
        build_subsidiary.internalId = "2"

        Dim locid As String = mSalesOrder.Location_toLocations(mGlobal._Left(loc, 2))
        build.subsidiary = build_subsidiary
        build.item = mSalesOrder.refRecord(asyId)
        build.location = mSalesOrder.refRecord(locid, com.netsuite.webservices.RecordType.location)
        build.quantity = qty
        build.quantitySpecified = True

        ' name is passed as both name and note, so the status form shows it on both lines.
        Return addAssemblyBuild(build, name, name, bdid)
    End Function

    ''' <summary>
    ''' The add step shared by both builds, using the usual three-try pattern. bdid is written only
    ''' on success, so when the function returns False, bdid keeps whatever the caller passed in.
    ''' </summary>
    Private Function addAssemblyBuild(build As com.netsuite.webservices.AssemblyBuild, name As String, note As String, ByRef bdid As String) As Boolean
        Dim response As New com.netsuite.webservices.WriteResponse

        For i = 1 To 3
            Try
                showStatus(String.Format("Build : {0}{1}{2}", note, vbCrLf, name))
                mSalesOrder.OpenNS()
                mSalesOrder.LoginNetSuite()
                response = mSalesOrder.myService.add(build)
                Exit For
            Catch ex As Exception
                mDataSQL.dbLogError("500", "Build ASY", String.Format("{0} {1} try:{2} {3}", note, name, i, ex.Message))
                closeStatus()
                If i = 3 Then Return False
            End Try
        Next i
        closeStatus()

        If response.status.isSuccess Then
            bdid = CType(response.baseRef, com.netsuite.webservices.RecordRef).internalId
            Return True
        Else
            MsgBox(mSalesOrder.GetStatusDetails(response.status, "500", ""), MsgBoxStyle.Critical, String.Format("{0}: Build", name))
            Return False
        End If
    End Function

    ''' <summary>
    ''' Closes the work order with what has been built so far (bdid is the last build, if any).
    ''' Returns False when the order cannot be read or the update fails.
    ''' </summary>
    Public Function closeWorkOrder(ByVal name As String, ByVal woNsId As String, ByVal woId As String, ByVal bdid As String) As Boolean
        ' Reads the order, sets its status to closed and writes it back. bdid appears only in the
        ' error log text.
        Dim WOtran As com.netsuite.webservices.WorkOrder
        WOtran = GetWorkOrder(woNsId, woId)

        If WOtran Is Nothing Then Return False

        WOtran.orderStatus = com.netsuite.webservices.WorkOrderOrderStatus._closed
        WOtran.orderStatusSpecified = True

        Dim response As New com.netsuite.webservices.WriteResponse

        For i = 1 To 3
            Try
                showStatus(String.Format("Close Work Order : {0}{1}{2}", woId, vbCrLf, name))
                mSalesOrder.OpenNS()
                mSalesOrder.LoginNetSuite()
                response = mSalesOrder.myService.update(WOtran)
                Exit For
            Catch ex As Exception
                mDataSQL.dbLogError("500", "Close WO", String.Format("{0} {1} try:{2} {3}", woId, bdid, i, ex.Message))
                closeStatus()
                If i = 3 Then Return False
            End Try
        Next i
        closeStatus()

        If response.status.isSuccess Then
            Return True
        Else
            MsgBox(mSalesOrder.GetStatusDetails(response.status, "500", ""), MsgBoxStyle.Critical)
            Return False
        End If
    End Function

#End Region

#Region " WIP Transfer "

    ''' <summary>
    ''' Moves qty of the item from locFrom to locTo (plant codes) at once, as an inventory transfer.
    ''' message gets the transfer's internal id.
    ''' </summary>
    Public Function immediateTransfer(ByVal nsid As String, ByVal name As String, ByVal qty As String, ByVal locTo As String, ByVal locFrom As String, ByRef message As String) As Boolean
        ' Note the parameter order: locTo comes before locFrom. The quantity text is converted
        ' implicitly to adjustQtyBy, and a failed read or add returns False without touching
        ' message.
        Dim transfer As New com.netsuite.webservices.InventoryTransfer

        Dim transfer_subsidiary As New com.netsuite.webservices.RecordRef
        transfer_subsidiary.internalId = "2"

        Dim locationid As String = mSalesOrder.Location_toLocations(mGlobal._Left(locFrom, 2))
        transfer.subsidiary = transfer_subsidiary
        transfer.location = mSalesOrder.refRecord(locationid, com.netsuite.webservices.RecordType.location)
        locationid = mSalesOrder.Location_toLocations(mGlobal._Left(locTo, 2))
        transfer.transferLocation = mSalesOrder.refRecord(locationid, com.netsuite.webservices.RecordType.location)
        ' With locFrom "01" and locTo "02", the memo is "WIP Transfer 01 to 02".
        transfer.memo = String.Format("WIP Transfer {0} to {1}", locFrom, locTo)

        Dim transfer_Item(0) As com.netsuite.webservices.InventoryTransferInventory
        transfer_Item(0) = New com.netsuite.webservices.InventoryTransferInventory
        transfer_Item(0).item = mSalesOrder.refRecord(nsid)
        transfer_Item(0).adjustQtyBy = qty
        transfer_Item(0).adjustQtyBySpecified = True

        transfer.inventoryList = New com.netsuite.webservices.InventoryTransferInventoryList
        transfer.inventoryList.replaceAll = True
        transfer.inventoryList.inventory = transfer_Item

        Dim response As New com.netsuite.webservices.WriteResponse

        For i = 1 To 3
            Try
                showStatus(String.Format("Transfer : {0}{1}", vbCrLf, name))
                mSalesOrder.OpenNS()
                mSalesOrder.LoginNetSuite()
                response = mSalesOrder.myService.add(transfer)
                Exit For
            Catch ex As Exception
                mDataSQL.dbLogError("500", "WIP Transfer", String.Format("{0} try:{1} {2}", name, i, ex.Message))
                closeStatus()
                If i = 3 Then Return False
            End Try
        Next i
        closeStatus()

        If response.status.isSuccess Then
            message = CType(response.baseRef, com.netsuite.webservices.RecordRef).internalId
            Return True
        Else
            MsgBox(mSalesOrder.GetStatusDetails(response.status, "500", ""), MsgBoxStyle.Critical, String.Format("{0}: Transfer", name))
            Return False
        End If
    End Function

    ''' <summary>
    ''' Unbuilds qty of the assembly at loc back into its components. message gets the unbuild's
    ''' internal id.
    ''' </summary>
    Public Function unBuildAssembly(ByVal name As String, ByVal nsid As String, ByVal loc As String, ByVal qty As Integer, ByRef message As String) As Boolean
        ' Sends an assembly unbuild for qty at the plant in loc's first two characters. It returns
        ' True only on a successful status, after writing the new id to message.
        Dim unbuild As New com.netsuite.webservices.AssemblyUnbuild

        Dim unbuild_subsidiary As New com.netsuite.webservices.RecordRef
        unbuild_subsidiary.internalId = "2"

        Dim locationid As String = mSalesOrder.Location_toLocations(mGlobal._Left(loc, 2))
        unbuild.subsidiary = unbuild_subsidiary
        unbuild.item = mSalesOrder.refRecord(nsid)
        unbuild.location = mSalesOrder.refRecord(locationid, com.netsuite.webservices.RecordType.location)
        unbuild.quantity = qty
        unbuild.quantitySpecified = True

        Dim response As New com.netsuite.webservices.WriteResponse

        For i = 1 To 3
            Try
                showStatus(String.Format("Unbuild : {0}{1}", vbCrLf, name))
                mSalesOrder.OpenNS()
                mSalesOrder.LoginNetSuite()
                response = mSalesOrder.myService.add(unbuild)
                Exit For
            Catch ex As Exception
                mDataSQL.dbLogError("500", "Unbuild ASY", String.Format("{0} try:{1} {2}", name, i, ex.Message))
                closeStatus()
                If i = 3 Then Return False
            End Try
        Next i
        closeStatus()

        If response.status.isSuccess Then
            message = CType(response.baseRef, com.netsuite.webservices.RecordRef).internalId
            Return True
        Else
            MsgBox(mSalesOrder.GetStatusDetails(response.status, "500", ""), MsgBoxStyle.Critical, String.Format("{0}: Unbuild", name))
            Return False
        End If
    End Function

#End Region

#Region "  Get NS Numbers "

    ''' <summary>
    ''' Unlike the private readers, it retries the read itself up to three times, and it returns ""
    ''' after three exceptions or on a failed status.
    ''' </summary>
    Public Function GetSalesOrderNumber(ByVal nskey As String, ByVal serial As String) As String
        Dim poRecRef As com.netsuite.webservices.RecordRef
        poRecRef = mSalesOrder.refRecord(nskey, com.netsuite.webservices.RecordType.salesOrder)

        Dim poReadResp As New com.netsuite.webservices.ReadResponse

        For i = 1 To 3
            Try
                showStatus("Get Sales Order Number")

                mSalesOrder.OpenNS()
                mSalesOrder.LoginNetSuite()
                poReadResp = mSalesOrder.myService.get(poRecRef)
                Exit For
            Catch ex As Exception
                mDataSQL.dbLogError(serial, "Get SO#", String.Format("{0} try:{1} {2}", nskey, i, ex.Message))
                closeStatus()
                If i = 3 Then Return ""
            End Try
        Next i
        closeStatus()

        If poReadResp.status.isSuccess Then
            Dim poTrans As com.netsuite.webservices.SalesOrder
            poTrans = poReadResp.record
            Return poTrans.tranId
        Else
            ' The text from GetStatusDetails is not used, so a failed read reaches the caller only
            ' as an empty string.
            mSalesOrder.GetStatusDetails(poReadResp.status, serial, "")
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Work order counterpart of GetSalesOrderNumber, using the same retries and returning "" on
    ''' failure.
    ''' </summary>
    Public Function GetWorkOrderNumber(ByVal nskey As String, ByVal serial As String) As String
        Dim poRecRef As com.netsuite.webservices.RecordRef
        poRecRef = mSalesOrder.refRecord(nskey, com.netsuite.webservices.RecordType.workOrder)

        Dim poReadResp As New com.netsuite.webservices.ReadResponse

        For i = 1 To 3
            Try
                showStatus("Get Work Order Number")

                mSalesOrder.OpenNS()
                mSalesOrder.LoginNetSuite()
                poReadResp = mSalesOrder.myService.get(poRecRef)
                Exit For
            Catch ex As Exception
                mDataSQL.dbLogError(serial, "Get WO#", String.Format("{0} try:{1} {2}", nskey, i, ex.Message))
                closeStatus()
                If i = 3 Then Return ""
            End Try
        Next i
        closeStatus()

        If poReadResp.status.isSuccess Then
            Dim poTrans As com.netsuite.webservices.WorkOrder
            poTrans = poReadResp.record
            Return poTrans.tranId
        Else
            mSalesOrder.GetStatusDetails(poReadResp.status, serial, "")
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Transfer order counterpart of GetSalesOrderNumber, using the same retries and returning ""
    ''' on failure.
    ''' </summary>
    Public Function GetTransferOrderNumber(ByVal nskey As String, ByVal serial As String) As String
        Dim poRecRef As com.netsuite.webservices.RecordRef
        poRecRef = mSalesOrder.refRecord(nskey, com.netsuite.webservices.RecordType.transferOrder)

        Dim poReadResp As New com.netsuite.webservices.ReadResponse

        For i = 1 To 3
            Try
                showStatus("Get Transfer Order Number")

                mSalesOrder.OpenNS()
                mSalesOrder.LoginNetSuite()
                poReadResp = mSalesOrder.myService.get(poRecRef)
                Exit For

            Catch ex As Exception
                mDataSQL.dbLogError(serial, "Get TO#", String.Format("{0} try:{1} {2}", nskey, i, ex.Message))
                closeStatus()
                If i = 3 Then Return ""
            End Try
        Next i
        closeStatus()

        If poReadResp.status.isSuccess Then
            Dim poTrans As com.netsuite.webservices.TransferOrder
            poTrans = poReadResp.record
            Return poTrans.tranId
        Else
            mSalesOrder.GetStatusDetails(poReadResp.status, serial, "")
            Return ""
        End If
    End Function

#End Region

End Module
