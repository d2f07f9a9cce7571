' Builds NetSuite work orders and transfer orders for one item, submits each through myService
' with up to three attempts, and then records the new internal ID in searchID, looks up the order
' number and passes everything to logTransaction. Every attempt reopens the service and logs in
' again before calling add, so no earlier session is needed. Progress and results go to ssSO,
' TextBox1 and the status window. Errors are logged against thisSerial. A customer lookup checks
' the record with ProcessCustomerResponse, and a service subclass sends its calls to the account's
' data-center domain.
Imports System.Diagnostics.Process
Imports QE_Creator.com.netsuite.webservices
Imports VB = Microsoft.VisualBasic

Partial Public Class frmSalesOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed to ProcessCustomerResponse together with each customer record that GetCustomer reads.
    ''' </summary>
    Public thisCust As String()

    Enum searchRType
        assembly
        inventory
        customer
        salesOrder
        RMA
    End Enum
    Private Sub CreateWorkOrder(ByVal nsid As String, name As String, qty As String, loc As String, due As String, sqft As Single)
        ssSO.Text = "Adding WOs"
        Refresh()
        ' Cleared first, so after a failed or abandoned add it holds no ID left over from an
        ' earlier order.
        searchID = ""

        Dim bWO As New WorkOrder

        'set the required fields
        Dim sub1(0) As RecordRef
        sub1(0) = New RecordRef
        sub1(0).internalId = "2"
        ' Only the first two characters of loc pick the location, so "AB-12" and "AB" resolve to
        ' the same reference.
        Dim loc1 = refRecord(Location_toLocations(_Left(loc, 2)), RecordType.location)

        bWO.subsidiary = sub1(0)
        bWO.location = loc1
        bWO.firmed = True
        ' Each xxxSpecified flag is needed so the generated proxy sends the value type; without it
        ' the field is left out of the request.
        bWO.firmedSpecified = True
        bWO.orderStatus = WorkOrderOrderStatus._released
        bWO.orderStatusSpecified = True
        bWO.quantity = qty
        bWO.quantitySpecified = True
        bWO.assemblyItem = refRecord(nsid)
        bWO.endDate = due
        bWO.endDateSpecified = True


        Dim writeResponse As New WriteResponse
        ' Each exception logs the attempt number and retries. On the third failure the Sub returns
        ' without writing to TextBox1 or calling logTransaction. A successful add reaches Exit
        ' For.
        For idx As Integer = 1 To 3
            Try
                showStatus("Create Work Order :" & vbNewLine & name)
                OpenNS()
                LoginNetSuite()
                writeResponse = myService.add(bWO)
            Catch ex As Exception
                dbLogError(thisSerial, "Create WO", name & " try:" & idx & " " & ex.Message)
                closeStatus()
                If idx = 3 Then
                    Exit Sub
                Else
                    Continue For
                End If
            End Try
            Exit For
        Next
        closeStatus()

        Try
            ' A status that reports failure is shown through GetStatusDetails. Exceptions raised
            ' during the number lookup or logging are only logged, and the order already created
            ' stays in NetSuite.
            If writeResponse.status.isSuccess Then
                searchID = CType(writeResponse.baseRef, RecordRef).internalId
                TextBox1.Text &= vbNewLine & "Work Order created successfully" & vbNewLine & "Internal ID=" & searchID
                Dim woNum = GetWorkOrderNumber(searchID, thisSerial)
                ' "W" marks a work order. The second location is taken from shipAt applied to the
                ' tracking text, not from a parameter.
                logTransaction(thisSerial, name, "W", loc, shipAt(tTracking.Text), searchID, woNum, qty, due, sqft)

            Else
                TextBox1.Text &= vbNewLine & GetStatusDetails(writeResponse.status, thisSerial, "")
            End If
        Catch ex As Exception
            dbLogError(thisSerial, "Log Created WO", String.Format("{0} {1}", name, ex.Message))
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same build, retry and log sequence as CreateWorkOrder, with a single item line
    ''' moving qty from the from location to the to location.
    ''' </summary>
    Private Sub CreateTransfer(ByVal nsid As String, name As String, qty As String, [to] As String, from As String, due As String, sqft As Single)
        ssSO.Text = "Adding TOs"
        Refresh()
        searchID = ""

        Dim bTO As New TransferOrder

        Dim sub1(0) As RecordRef
        sub1(0) = New RecordRef
        sub1(0).internalId = "2"
        Dim loc1 = refRecord(Location_toLocations(_Left(from, 2)), RecordType.location)
        Dim loc2 = refRecord(Location_toLocations(_Left([to], 2)), RecordType.location)

        bTO.subsidiary = sub1(0)
        bTO.location = loc1
        bTO.transferLocation = loc2

        ' The item's cost is used as the transfer cost, so no price is set on the line.
        bTO.useItemCostAsTransferCost = True
        bTO.useItemCostAsTransferCostSpecified = True

        Dim toIL As New TransferOrderItemList
        Dim toI(-1) As TransferOrderItem
        ' The array is declared empty and then resized to exactly one element for the single line.
        ReDim toI(0)
        Dim itemRef1 As RecordRef

        itemRef1 = refRecord(nsid)

        ' Now add the item to the order
        toI(0) = New TransferOrderItem
        toI(0).item = itemRef1
        toI(0).quantity = qty
        toI(0).quantitySpecified = True
        toI(0).expectedShipDate = due
        toI(0).expectedShipDateSpecified = True

        ' With replaceAll set, the given list replaces any item list on the record.
        toIL.replaceAll = True
        toIL.item = toI
        bTO.itemList = toIL

        Dim writeResponse As New WriteResponse
        For idx As Integer = 1 To 3
            Try
                showStatus(String.Format("Create Transfer Order : {0}{1}", vbNewLine, name))
                OpenNS()
                LoginNetSuite()
                writeResponse = myService.add(bTO)
            Catch ex As Exception
                dbLogError(thisSerial, "Create TO", name & " try:" & idx & " " & ex.Message)
                closeStatus()
                If idx = 3 Then
                    Exit Sub
                Else
                    Continue For
                End If
            End Try
            Exit For
        Next
        closeStatus()

        Try
            If writeResponse.status.isSuccess Then
                searchID = CType(writeResponse.baseRef, RecordRef).internalId
                TextBox1.Text &= vbNewLine & "Transfer Order created successfully" & vbNewLine & "Internal ID=" & searchID
                Dim toNum = GetTransferOrderNumber(searchID, thisSerial)
                ' "T" marks a transfer. The from location is logged before the to location,
                ' matching the order in which CreateTransfer receives them.
                logTransaction(thisSerial, name, "T", from, [to], searchID, toNum, qty, due, sqft)
            Else
                TextBox1.Text &= vbNewLine & GetStatusDetails(writeResponse.status, thisSerial, "")
            End If
        Catch ex As Exception
            dbLogError(thisSerial, "Log Created TO", String.Format("{0} {1}", name, ex.Message))
        End Try
    End Sub

    Private Sub btnCustomer_Click(sender As Object, e As EventArgs) Handles btnCustomer.Click
        tStart()
        ' Exceptions are caught, logged and shown so tStop still runs.
        Try
            Cursor.Current = Cursors.WaitCursor
            TextBox1.Text = "Getting Customer"
            GetCustomer(txtCustomer.Text)
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            closeStatus()
            Cursor.Current = Cursors.Default
            TextBox1.Text = "Error getting customer" & vbNewLine & ex.Message
            dbLogError(thisSerial, "Get Customer", ex.Message)
        End Try
        tStop()
    End Sub
    Private Sub GetCustomer(nskey As String)
        Dim customerRef As RecordRef = refRecord(nskey, RecordType.customer)

        OpenNS()
        LoginNetSuite()
        showStatus("Syncing Customer with NetSuite")
        Dim readResponse As ReadResponse = myService.get(customerRef)
        closeStatus()

        ' When the result text starts with "Error", that prefix and its newline are removed before
        ' logging, and Panel1 is disabled. The full text is still shown.
        If readResponse.status.isSuccess Then
            Dim acct As Customer = DirectCast(readResponse.record, Customer)

            'validate it
            Dim stuff As String = ProcessCustomerResponse(acct, thisCust)
            If _Left(stuff, 5) = "Error" Then
                dbLogError(thisSerial, "QEC", stuff.Replace("Error" & vbNewLine, ""))
                Panel1.Enabled = False
            End If

            TextBox1.Text = stuff


        Else
            TextBox1.Text = GetStatusDetails(readResponse.status, thisSerial, "")
        End If
    End Sub
End Class
Friend Class DataCenterAwareNetSuiteService
    Inherits NetSuiteService

    ''' <summary>
    ''' Field initializers run before the constructor body, so this holds the proxy's default Url
    ''' before it is replaced.
    ''' </summary>
    Private OriginalUri As New Uri(Url)

    Public Sub New(ByVal account As String)
        If account Is Nothing OrElse account.Length = 0 Then
            ' A missing account is replaced with a fixed placeholder so the lookup is never called
            ' with Nothing or an empty string.
            account = "empty"
        End If
        Dim dcUrls As DataCenterUrls = getDataCenterUrls(account).dataCenterUrls
        ' Keeps the default endpoint's path and query but swaps in the data-center domain returned
        ' for the account.
        Dim newUri As New Uri(dcUrls.webservicesDomain + OriginalUri.PathAndQuery)
        Me.Url = newUri.ToString()
    End Sub
End Class
