''' <summary>
''' Maintains special prices for the one customer held in cust, which must be set before the form
''' loads because every lookup, write, log entry and report uses it. On load it fills the price
''' list, the part and grid combo boxes, and a title naming the customer. The add and delete
''' handlers write through mDataSQL, log an event under code 150, and then call loadList so the view
''' matches the stored prices. The two radio buttons choose whether cmbParts or cmbGrid names the
''' item being priced. Double-clicking either label sends a query result and a header string to
''' mGlobal.ShowReport.
''' </summary>
Public Class frmCustomerPriceMaintenance
    Public cust As String = "" 'the customer selected from Customer Info in Settings 
    ''' <summary>
    ''' Used only in report titles; the list title is looked up from cust at load instead.
    ''' </summary>
    Public custName As String = ""
    Private Sub frmCustomerPriceMaintenance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'dialog to maintain customer pricing that overrides price book. Needs to be applied to both screens and reports. 
        'List current custoer pricing for this customer. Allow user to add parts and price. Allow user to remove lines of pricing
        loadList()
        ' Starts in part mode; when this changes the state, the shared CheckedChanged handler
        ' enables only cmbParts.
        r1.Checked = True
        loadParts()
        loadGrid()
        Dim s As String = mDataSQL.dbCustomerName(cust)
        lblListTitle.Text = $"Current Pricing for {s}"
    End Sub

    Private Sub loadList()
        ' Rows for every customer come back with customer, part and price columns, so filtering by
        ' cust happens here.
        Dim strPrices As String(,) = mDataSQL.dbCustPrice()
        LV1.Items.Clear()
        For i = 0 To UBound(strPrices)
            If strPrices(i, 0) = cust Then
                Dim lv As ListViewItem = New ListViewItem(strPrices(i, 1)) 'part number
                ' CDbl fails on non-numeric price text, and CStr reformats the number, so a stored
                ' "12.50" shows as 12.5.
                Dim n As Double = CDbl(strPrices(i, 2)) 'price
                lv.SubItems.Add(CStr(n))
                ' Inserting at index 0 reverses the stored order, so the last matching row ends up
                ' at the top.
                LV1.Items.Insert(0, lv)
                ' Runs after each insert; only the final pass decides the colours and selection.
                colorEveryOther()
            End If
        Next
    End Sub
    Private Sub colorEveryOther()
        For i = 0 To LV1.Items.Count - 1
            ' Every third row is shaded: indices 0, 3, 6 and so on.
            If i Mod 3 = 0 Then
                LV1.Items.Item(i).BackColor = Color.LightSkyBlue
            Else : LV1.Items.Item(i).BackColor = Color.White
            End If
            LV1.Items.Item(i).UseItemStyleForSubItems = True
        Next
        If LV1.Items.Count > 0 Then
            ' Selecting the top row gives BtnDeletePrice_Click a selection even when the user has
            ' picked nothing.
            LV1.Items(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Handles both buttons, so one switch raises it twice, once for each button; the clearing is
    ''' the same either time.
    ''' </summary>
    Private Sub r1_CheckedChanged(sender As Object, e As EventArgs) Handles r2.CheckedChanged, r1.CheckedChanged
        cmbParts.Text = ""
        cmbGrid.Text = ""
        txtCustPrice.Text = ""
        If r1.Checked Then
            cmbParts.Enabled = True
            cmbGrid.Enabled = False
            cmbParts.Focus()
        ElseIf r2.Checked Then
            cmbParts.Enabled = False
            cmbGrid.Enabled = True
            cmbGrid.Focus()
        End If
    End Sub
    Private Sub loadParts()
        cmbParts.Items.Clear()
        Dim s As String(,) = mDataSQL.dbGetValidParts()
        For i = 0 To UBound(s)
            cmbParts.Items.Add(s(i, 0))
        Next
    End Sub
    Private Sub loadGrid()
        cmbGrid.Items.Clear()
        Dim s As String(,) = mDataSQL.dbAtlanticGrid()
        For i = 0 To UBound(s)
            cmbGrid.Items.Add(s(i, 0))
        Next
    End Sub

    Private Sub btnAddPricing_Click(sender As Object, e As EventArgs) Handles btnAddPricing.Click
        'if part in list and price different, change price
        'if part not in list, prompt to add 
        'if no part available, put message.
        Dim prior As Single = 0
        ' Only the box for the active mode must have text.
        If (cmbParts.Text = String.Empty And r1.Checked = True) Or (cmbGrid.Text = String.Empty And r2.Checked = True) Then
            MsgBox("Please select a part")
            Exit Sub
        End If
        If txtCustPrice.Text = String.Empty Then
            MsgBox("Please enter pricing for the selected part")
            Exit Sub
        End If

        'get existing price if one is there. 
        For i = 0 To LV1.Items.Count - 1
            ' Both boxes are compared, but switching modes clears the inactive one, so normally
            ' only the active box matches.
            If cmbParts.Text = LV1.Items(i).Text Or cmbGrid.Text = LV1.Items(i).Text Then
                ' A stored price of 0 leaves prior at 0, so that part goes down the add path
                ' below.
                prior = CSng(LV1.Items(i).SubItems(1).Text)
                Exit For
            End If
        Next
        If Not IsNumeric(txtCustPrice.Text) Then
            MsgBox("Price entry not accepted")
            txtCustPrice.Text = ""
            Exit Sub
        End If
        Dim prompt As String = cmbParts.Text
        If r2.Checked Then prompt = cmbGrid.Text
        ' A non-zero prior means an existing row, so the price is changed rather than added.
        If prior <> 0 Then 'there is a price in list. change to new price? 
            Dim ans As MsgBoxResult = MsgBox($"Change customer price for {prompt} from {prior} to {txtCustPrice.Text}?", MsgBoxStyle.YesNo)
            If ans = MsgBoxResult.Yes Then
                mDataSQL.dbChangeCustomerPrice(cust, prompt, txtCustPrice.Text)
                Dim ev As String = $"Pricing for {prompt} changed from {prior} to {txtCustPrice.Text}"
                mDataSQL.logScan(CStr(150), $"Customer {cust}", ev)
                ' The fields clear only on Yes; after No they keep their values for editing.
                cmbParts.Text = ""
                cmbGrid.Text = ""
                txtCustPrice.Text = ""
            End If
        Else 'this is new pricing
            Dim ans As MsgBoxResult = MsgBox($"Set customer pricing for {prompt} to {txtCustPrice.Text}?", MsgBoxStyle.YesNo)
            If ans = MsgBoxResult.Yes Then
                mDataSQL.dbAddCustomerPrice(cust, prompt, txtCustPrice.Text)
                Dim ev As String = "Pricing for " & prompt & " set to " & txtCustPrice.Text
                mDataSQL.logScan(CStr(150), $"Customer {cust}", ev)
                cmbParts.Text = ""
                cmbGrid.Text = ""
                txtCustPrice.Text = ""
            End If
        End If
        ' Reloads whatever the answer, showing the prices as stored.
        loadList()
    End Sub
    Private Sub BtnDeletePrice_Click(sender As Object, e As EventArgs) Handles BtnDeletePrice.Click
        If LV1.SelectedItems.Count = 0 Then
            MsgBox("Please select a part to delete pricing")
            Exit Sub
        End If
        Dim part As String = LV1.SelectedItems(0).Text
        Dim ans As MsgBoxResult = MsgBox($"Remove customer pricing for part: {part}?", MsgBoxStyle.YesNo)
        If ans = MsgBoxResult.Yes Then
            mDataSQL.dbDeleteCustomerPrice(cust, part)
            ' The old price is read from the selected row before loadList replaces the items.
            Dim ev As String = $"Pricing of {LV1.SelectedItems(0).SubItems(1).Text} for {part} removed"
            mDataSQL.logScan(CStr(150), $"Customer {cust}", ev)
        End If
        loadList()
    End Sub

    Private Sub lblPricingHistoryReport_DoubleClick(sender As Object, e As EventArgs) Handles lblPricingHistoryReport.DoubleClick
        'customer pricing changes
        Dim title As String = $"Pricing Changes for {custName}"
        Dim h As String = "Date/time_300, Event_300, Changed By_100"
        Dim s As String(,) = mDataSQL.dbPricingChangeReport(cust)
        mGlobal.ShowReport(title, h, s)
    End Sub

    Private Sub lblExport_DoubleClick(sender As Object, e As EventArgs) Handles lblExport.DoubleClick
        'current pricing report
        Dim title As String = $"Special Pricing for {custName}"
        Dim h As String = "Cust#_50, Customer_350,Part_170,Description_350,Net Price_100,UOM_60"
        Dim s As String(,) = mDataSQL.dbCustPricingReport(cust)
        mGlobal.ShowReport(title, h, s)
    End Sub
End Class
