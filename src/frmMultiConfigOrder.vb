' Loads several configurations by serial and lists each one with its quantity, description, a
' shown price and its BOM net price, then hands them all to the multi-configuration sales order
' form. Load fills per-row arrays (prices, status) and series and glass flags, and it calls
' dbConfigActive on every serial only after all of them pass the in-use check. Closing calls
' dbConfigInactive unless Load stopped because another user holds a configuration. Each price edit
' reruns validatePrices, which recolours the rows and can block submission when the variance is
' over 5%. Submit rechecks each stored status against the database before opening the order form.
Imports System.ComponentModel

Public Class frmMultiConfigOrder
    ''' <summary>
    ''' Member order matches the column order the code indexes by number: 3 is the editable shown
    ''' price and 4 is the BOM net price.
    ''' </summary>
    Enum LVc
        serial
        qty
        desc
        curPirce
        origPrice
    End Enum
    ''' <summary>
    ''' True only when Load has seen one configuration with a positive thick-glass field and one
    ''' with a positive thin-glass field; false until Load runs.
    ''' </summary>
    Public Function hasMixedGlass() As Boolean
        Return hasThinGlass And hasThickGlass
    End Function
    ''' <summary>
    ''' Must be filled before the form loads, because Load reads serials(0) at once and an empty
    ''' array throws.
    ''' </summary>
    Public serials() As String = {}
    Dim thisCust() As String = {}
    ''' <summary>
    ''' Sized in Load to one slot per serial, so index i matches serials(i), BOMs(i) and ListView
    ''' row i.
    ''' </summary>
    Dim prices() As String = {}
    ''' <summary>
    ''' Holds each status as read at load time; submit compares it with the database to detect
    ''' changes made by someone else.
    ''' </summary>
    Dim status() As String = {}
    Dim BOMs As New List(Of qeBOM)
    Dim complete As Boolean
    Dim hasAtlantic As Boolean
    Dim hasPC As Boolean
    Dim has3rdParty As Boolean
    Dim hasThickGlass As Boolean = False
    Dim hasThinGlass As Boolean = False
    Dim hasNORREVO As Boolean = False
    Dim hasStockGlass As Boolean = False
    Dim pricesChanged As Boolean
    Dim priceOver5percent As Boolean
    Dim allowPriceChange As Boolean = True
    Dim firstOrder() As String
    ''' <summary>
    ''' Set to H if any configuration has H, otherwise to T once thin glass is seen, and cleared at
    ''' the end of Load in the case described there; it is joined with fab into leadTimes.
    ''' </summary>
    Dim heavy As String = "S"
    Dim unit As String = "G"
    Dim fab As String = "N"
    ''' <summary>
    ''' Set False only when Load closes because another user is recorded on a configuration, so
    ''' Closing leaves that active mark alone.
    ''' </summary>
    Dim clearActiveUser As Boolean = True
    Private Sub frmMultiConfigOrder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmbReason.SelectedIndex = 0
        Dim idx As Integer
        ' The customer (field 4), PO (5) and builder (6) of the first configuration stand for the
        ' whole group; the other configurations' values are not compared.
        firstOrder = dbConfig(serials(0))
        thisCust = dbCustomer(firstOrder(4))
        'TAB INFO
        tCust1.Text = thisCust(0)
        tCust2.Text = thisCust(1)
        tLoc.Text = thisCust(3)
        If CustomerCanSubmit(thisCust) = False Then btnSubmit.Visible = False
        tPO.Text = firstOrder(5)
        tBuilder.Text = firstOrder(6)

        For u = 0 To UBound(serials)
            Dim currentBOM As qeBOM = loadBOM(serials(u))
            BOMs.Add(currentBOM)
            Dim a_info() As String = dbConfig(serials(u))
            ' A non-empty field 80 on a status-2 configuration closes the form before any
            ' configuration is activated.
            If a_info(80) <> "" And a_info(2) = 2 Then
                Dim authUser As String = String.Format("{0} is in at least one of these configurations{1}{2}OK - Close this config", a_info(80), vbNewLine, vbNewLine)
                If MsgBox(authUser, vbOKOnly, a_info(0)) = vbOK Then
                    clearActiveUser = False
                    Me.Close()
                    Exit Sub
                End If
            End If
        Next

        ' Activation runs only after every serial has passed the in-use check above.
        For x = 0 To UBound(serials)
            dbConfigActive(serials(x))
        Next
        idx = 0
        LV1.Items.Clear()
        ReDim prices(serials.Length - 1)
        ReDim status(serials.Length - 1)
        For i = 0 To BOMs.Count - 1
            Dim cfgData() As String = dbConfig(serials(i))
            Dim a_series As String = cfgData(0)
            status(i) = cfgData(2)
            LV1.Items.Add(serials(i))
            With LV1.Items(i)
                ' If the BOM name lacks the series text the form closes; activation has already
                ' happened, and clearActiveUser is still True, so Closing reverses it.
                If InStr(BOMs(i).Name, a_series) = 0 Then
                    Dim warning As String = String.Format("Please review configuration {0} before Import{1}{2}", a_series, vbNewLine, vbNewLine)
                    If MsgBox(warning, vbOKOnly, a_series) = vbOK Then
                        Me.Close()
                        Exit Sub
                    End If
                End If
                .SubItems.Add(BOMs(i).Qty)
                .SubItems.Add(BOMs(i).Desc)
                ' Status 10 shows field 21, and priceApprove or a positive field 22 shows field 22.
                ' Otherwise the BOM net price is shown. Column 4 always holds the BOM net price,
                ' the baseline for variance.
                If cfgData(2) = 10 Then
                    .SubItems.Add(cfgData(21))
                ElseIf cfgData(2) = ConfigStatus.priceApprove Or cfgData(22) > 0 Then
                    .SubItems.Add(cfgData(22))
                Else
                    .SubItems.Add(BOMs(i).BomNetPrice)
                End If
                .SubItems.Add(BOMs(i).BomNetPrice)
                ' Stores whichever price column 3 ended up showing, so an approved or requested
                ' price carries through to the order.
                prices(i) = .SubItems(3).Text

                ' Stock glass is flagged when any BOM item name starts with STKD.
                For k = 0 To BOMs(i).BomItemCount - 1
                    If _Left(BOMs(i)(k).Name, 4) = "STKD" Then hasStockGlass = True
                Next
                If cfgData(1) = "Atl-Hybrid Series" Then hasAtlantic = True
                If cfgData(1) = "Atlantic Series" Then hasAtlantic = True
                If cfgData(1) = "Gulf Series" Then hasAtlantic = True
                If cfgData(40) = "1" Then hasNORREVO = True
                If PowderCoat(cfgData(11)) = True Then hasPC = True
                If cfgData(46) > 0 Then hasThickGlass = True
                If cfgData(47) > 0 Then hasThinGlass = True
                ' Once H is set it is never downgraded. If no configuration has H but one has thin
                ' glass, heavy becomes T; a later H row still overrides that T.
                If cfgData(43) = "H" Then heavy = "H"
                If cfgData(44) = "U" Then unit = "U"
                If cfgData(45) = "F" Then fab = "F"
                If heavy <> "H" And heavy <> "T" And hasThinGlass Then heavy = "T"
                ' idx only counts configurations whose field 50 is nonzero; it is tested solely
                ' for zero after the loop.
                If cfgData(50) = 0 Then
                    idx += 0 'ZERO
                Else
                    idx += 1 'NONZERO
                End If


                ' The reason index and these controls follow the last matching row, so with mixed
                ' statuses the last one wins.
                If cfgData(2) = ConfigStatus.priceRequest And RoleIsAdmin() Then
                    cmbReason.SelectedIndex = cfgData(23)
                    btnApprove.Visible = True
                End If
                If cfgData(2) = ConfigStatus.priceApprove And RoleIsInhouse() Then
                    cmbReason.SelectedIndex = cfgData(23)
                    allowPriceChange = False
                End If

                If cfgData(18) <> "" Then
                    Dim msg As String = String.Concat("ATTENTION: Customer Notes for ", cfgData(0))
                    MsgBox(cfgData(18), MsgBoxStyle.Information, msg)
                End If
            End With
        Next

        ' Example: every field 50 is zero and no STKD item exists, so heavy becomes an empty
        ' string and leadTimes becomes just the fab letter.
        If idx = 0 And hasStockGlass = False Then
            heavy = ""
        End If
        validatePrices()

    End Sub

    Private Sub LV_DoubleClick(sender As Object, e As EventArgs) Handles LV1.DoubleClick
        changePrice()
    End Sub

    ''' <summary>
    ''' Right-click runs the bulk edit only for two or more selected rows; with one row it just
    ''' revalidates.
    ''' </summary>
    Private Sub LV1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LV1.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            If allowPriceChange = False Then
                MsgBox("Approved prices cannot be changed")
                Exit Sub
            End If
            If cmbReason.SelectedIndex < 1 Then
                MsgBox("Select reason for price change")
                Exit Sub
            End If
            If LV1.SelectedItems.Count > 1 Then
                If MsgBox("Would you like to change the price of all of the orders selected?", vbYesNo, "Change Price Of All Selected") = vbYes Then
                    Dim s As New List(Of String)
                    For i As Integer = 0 To LV1.SelectedItems.Count - 1
                        s.Add(LV1.SelectedItems(i).Text)
                    Next
                    editBulkPrice(s.ToArray)
                End If
            End If
            validatePrices()
        End If
    End Sub

    ''' <summary>
    ''' One answer is applied to every selected row, and the dialog defaults to the first selected
    ''' row's column 3. The parameter shadows the serials field.
    ''' </summary>
    Private Sub editBulkPrice(ByVal serials() As String)
        Dim Ret As String = InputBox("New Price : ", "Price Modification : " & CStr(UBound(serials) + 1) & " Configurations Starting From " & LV1.SelectedItems(0).Text, LV1.SelectedItems(0).SubItems(3).Text)
        For i = 0 To UBound(serials)
            If Ret = "" Then
                'ignore
            ElseIf IsNumeric(Ret) = False Then
                MsgBox("Non-numeric price!", MsgBoxStyle.Critical, "Price not accepted")
            Else
                ' Ret keeps the converted value, so later rows reuse the already converted text.
                Ret = dbl(Ret)
                LV1.SelectedItems(i).SubItems(3).Text = Ret
                Dim idx As Integer = LV1.SelectedItems(i).Index
                ' The ListView row index equals the serial index because Load added the rows in
                ' serial order.
                prices(idx) = Ret
            End If
        Next

    End Sub
    Private Sub changePrice()
        If allowPriceChange = False Then
            MsgBox("Approved prices cannot be changed")
            Exit Sub
        End If
        If cmbReason.SelectedIndex < 1 Then
            MsgBox("Select reason for price change")
            Exit Sub
        End If
        If LV1.SelectedItems.Count > 0 Then
            Dim idx As Integer = LV1.SelectedItems(0).Index
            Dim Ret As String = InputBox("New Price : ", "Price Modification : " & LV1.SelectedItems(0).Text, LV1.SelectedItems(0).SubItems(3).Text)
            If Ret = "" Then
                'ignore
            ElseIf IsNumeric(Ret) = False Then
                MsgBox("Non-numeric price!", MsgBoxStyle.Critical, "Price not accepted")
            Else
                Ret = dbl(Ret)
                LV1.SelectedItems(0).SubItems(3).Text = Ret
                prices(idx) = Ret
            End If
        End If
        validatePrices()
    End Sub

    Private Sub validatePrices()
        ' After an order is created, the button and label states set by the submit path are kept.
        If complete Then Exit Sub
        pricesChanged = False
        priceOver5percent = False
        btnSubmit.Enabled = True
        lblLocked.Visible = False
        For i = 0 To LV1.Items.Count - 1
            LV1.Items(i).ToolTipText = ""
            LV1.Items(i).UseItemStyleForSubItems = False
            LV1.Items(i).SubItems(3).ForeColor = Color.Black
            LV1.Items(i).SubItems(4).ForeColor = Color.Black
            ' Example: original 1000 and new 940 gives 6%, so the row turns red; new 970 gives 3%,
            ' so it turns green. Any variance locks cmbReason so the reason cannot change after an
            ' edit.
            If dbl(LV1.Items(i).SubItems(3).Text) <> dbl(LV1.Items(i).SubItems(4).Text) Then
                Dim pct As Single = percent(dbl(LV1.Items(i).SubItems(4).Text), dbl(LV1.Items(i).SubItems(3).Text))
                LV1.Items(i).ToolTipText = pct & "% price variance"
                cmbReason.Enabled = False
                pricesChanged = True
                If pct > 5 Then
                    priceOver5percent = True
                    LV1.Items(i).SubItems(3).ForeColor = Color.Red
                    LV1.Items(i).SubItems(4).ForeColor = Color.Red
                    ' A CSR who can still edit cannot submit an over-5% price; Closing then offers
                    ' to file the request instead.
                    If RoleIsCSR() And allowPriceChange Then
                        btnSubmit.Enabled = False
                    End If
                    If inhouse And allowPriceChange Then
                        lblLocked.Visible = True
                    End If
                Else
                    LV1.Items(i).SubItems(3).ForeColor = Color.Green
                    LV1.Items(i).SubItems(4).ForeColor = Color.Green
                End If
            End If
        Next
        ' The reason is unlocked and reset only when every row matches its BOM net price again.
        If pricesChanged = False Then
            cmbReason.Enabled = True
            cmbReason.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Gives the absolute change relative to orig, rounded to two places. Example: orig 200 and new
    ''' 210 gives 5, which is not over the 5% threshold.
    ''' </summary>
    Private Function percent(ByVal orig As Single, ByVal [new] As Single) As Single
        Return Math.Round(Math.Abs(((dbl(orig) - dbl([new])) / dbl(orig)) * 100), 2)
    End Function

    Private Sub frmMultiConfigOrder_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing

        ' Every row is written as priceRequest with its original price, current price and reason
        ' index, not just the rows over 5%.
        If RoleIsCSR() And priceOver5percent Then
            ' The request is offered only while prices are editable, so rows already approved are
            ' never re-requested.
            If allowPriceChange Then
                Dim ret As Integer = MsgBox("Request prices to be approved by an Admin", vbYesNo)
                If ret = MsgBoxResult.Yes Then
                    For i = 0 To LV1.Items.Count - 1
                        dbConfigPrice(LV1.Items(i).Text, ConfigStatus.priceRequest, LV1.Items(i).SubItems(4).Text, LV1.Items(i).SubItems(3).Text, cmbReason.SelectedIndex)
                    Next
                End If
            End If
        End If

        ' Releases the active marks set in Load, for every serial.
        If clearActiveUser Then
            For x = 0 To UBound(serials)
                dbConfigInactive(serials(x))
            Next
        End If

    End Sub

    Private Sub btnApprove_Click(sender As Object, e As EventArgs) Handles btnApprove.Click
        Dim ret As Integer = MsgBox("Are you sure you want to approve this price change request?", vbYesNo)
        If ret = MsgBoxResult.Yes Then
            For i = 0 To LV1.Items.Count - 1
                ' Writes every row as approved with column 4 as the original price, column 3 as
                ' the new price and the current reason, then closes the form.
                dbConfigPriceApprove(LV1.Items(i).Text, ConfigStatus.priceApprove, LV1.Items(i).SubItems(4).Text, LV1.Items(i).SubItems(3).Text, cmbReason.SelectedIndex)
            Next
            Me.Close()
        End If
    End Sub

    Private Sub mnuSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        Dim a_info() As String
        For x = 0 To UBound(serials)
            a_info = dbConfig(serials(x))
            ' The first stored status that differs from the database stops submission and disables
            ' the button until the form is reopened.
            If Not a_info(2) Is Nothing Then
                If status(x) <> a_info(2) Then
                    Dim changedStatus As String = Status_toString(a_info(2), a_info(68))
                    Dim msg As String = String.Format("Status changed to {0} by {1} at {2}", changedStatus, a_info(9), a_info(10))
                    MsgBox(msg, MsgBoxStyle.Critical, String.Format("ERROR {0}", serials(x)))
                    btnSubmit.Enabled = False
                    Exit Sub
                End If
            End If
        Next
        Call runMultiConfig_SalesOrderProcess(serials, BOMs.ToArray)
    End Sub

    ''' <summary>
    ''' Passes the form's state to the default frmMultiSalesOrder instance. Example: heavy H and fab
    ''' F give leadTimes HF, and isThin is true only when heavy is T. On success, complete makes
    ''' validatePrices exit early from then on.
    ''' </summary>
    Private Sub runMultiConfig_SalesOrderProcess(items() As String, BOMs() As qeBOM)
        frmMultiSalesOrder.serials = items
        frmMultiSalesOrder.prices = prices
        frmMultiSalesOrder.status = status
        frmMultiSalesOrder.BOMs = BOMs
        frmMultiSalesOrder.thisCust = thisCust
        frmMultiSalesOrder.thisNORREVO = hasNORREVO
        frmMultiSalesOrder.thisPO = tPO.Text
        frmMultiSalesOrder.thisBuilder = tBuilder.Text
        frmMultiSalesOrder.leadTimes = heavy & fab
        frmMultiSalesOrder.restrictItemize = hasAtlantic
        frmMultiSalesOrder.isThin = heavy = "T"
        frmMultiSalesOrder.hasPC = hasPC
        frmMultiSalesOrder.ShowDialog()
        complete = frmMultiSalesOrder.createdThis
        frmMultiSalesOrder.Dispose()
        If complete Then btnSubmit.Enabled = False
    End Sub

End Class
