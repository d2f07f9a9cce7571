''' <summary>
''' Lets the user move an order's customer delivery date and saves that change to every serial
''' sharing the order's TID. Load fills the form from the shared MyOrder array and loads the serial
''' rows into Serials. Editing the delivery date shifts the transfer, glass production and branch
''' delivery dates by the same number of days. Save runs ValidEntries and then updates each serial
''' along with its work orders and transfers. While doing so it collects location codes and order
''' rows, which sendThisEmail turns into recipient lists and an HTML table.
''' </summary>
Public Class frmReviseDate
    Dim Serials(,) As String
    ''' <summary>
    ''' Stays True until Load finishes, so that setting dtETA during Load does not run the
    ''' date-shifting handler.
    ''' </summary>
    Dim loading As Boolean = True
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter acts like Tab on every control except txtShipTo, where it must still start a new
        ' address line.
        If e.KeyCode = Keys.Enter And Not Me.ActiveControl.Name = "txtShipTo" Then
            Me.SelectNextControl(Me.ActiveControl, True, False, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmReviseDate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tTracking.Text = MyOrder(14)
        cmbAltShip.SelectedIndex = MyOrder(58)
        txtRoute.Text = MyOrder(77)
        txtRouteN.Text = MyOrder(78)

        Dim fName As String = MyOrder(30)
        Dim lName As String = MyOrder(4)
        Dim company As String = MyOrder(71)
        Dim billTo As String = MyOrder(73)

        ' Each row of Serials is one serial, and column 0 holds its id. More than one row shows
        ' lblMulti and causes save to loop over every serial.
        Serials = dbGetSerialsByTID(tTracking.Text)
        lblMulti.Visible = Serials.GetUpperBound(0) > 0

        ' A stored address keeps its lines joined by ";;". Save joins the lines the same way, so
        ' "A;;B" loads as two lines and is saved back as "A;;B".
        If InStr(billTo, ";;") > 0 Then
            ' The last line gets no trailing line break, so saving does not add an empty ";;"
            ' segment at the end.
            Dim lines() As String = Split(billTo, ";;")
            Dim num As Integer = UBound(lines)
            For n As Integer = 0 To num
                txtShipTo.AppendText(lines(n) + If(n < num, vbCrLf, ""))
            Next
        Else
            Dim ca() As String = (dbCustAddress(lName, company))
            txtShipTo.AppendText(fName + vbCrLf)
            ' The address array is indexed up to 8, so any non-empty result needs at least nine
            ' elements.
            If ca.Length > 0 Then
                txtShipTo.AppendText(ca(3) + vbCrLf)
                txtShipTo.AppendText(ca(4) + vbCrLf)
                Dim s As String = ca(6) & ", " & ca(7) & "   " & ca(8)
                txtShipTo.AppendText(s + vbCrLf)
            End If
        End If
        dtETA.Value = MyOrder(19)
        ' Tag keeps the original delivery date for the "changed from" text in the scan log and the
        ' email.
        dtETA.Tag = MyOrder(19)
        If MyOrder(20) = "Y" Then
            dtTransfer.Value = MyOrder(27)
            lblTransfer.Visible = True
            dtTransfer.Visible = True
        End If
        If MyOrder(48) <> "" Then
            pnlTemper.Visible = True
            dtGlassProd.Value = MyOrder(48)
            dtBranchDel.Value = MyOrder(49)
        End If
        loading = False
    End Sub

    ''' <summary>
    ''' Makes sure the shift warning is shown only the first time dtETA gets focus.
    ''' </summary>
    Dim shownOnce As Boolean = False
    Private Sub dtETA_Enter(sender As Object, e As EventArgs) Handles dtETA.Enter
        If Not shownOnce Then
            MsgBox("Changes to Delivery Date will shift other dates equally", vbInformation)
            shownOnce = True
        End If
    End Sub
    Private Sub dtETA_ValueChanged(sender As Object, e As EventArgs) Handles dtETA.TextChanged, dtETA.CloseUp
        If loading Then Exit Sub

        ' The difference is always measured from the original stored date, not from the previous
        ' edit. Repeated edits therefore never add up. Moving 3 days later and then back 1 gives a
        ' difference of 2, and 2 is applied to the stored dependent dates.
        Dim difference As Integer = calculateDaysBetween(MyOrder(19), dtETA.Text)

        If dtTransfer.Visible Then
            ' A zero difference restores the stored dates exactly, with no shift call made.
            If difference = 0 Then
                dtTransfer.Value = MyOrder(27)
            ElseIf difference > 0 Then
                dtTransfer.Value = calculateDaysAfter(difference, MyOrder(27), "")
            Else
                ' A negative difference is passed as a positive day count to the
                ' before-calculation, so -2 becomes calculateDaysBefore(2, ...).
                dtTransfer.Value = calculateDaysBefore(-difference, MyOrder(27), "")
            End If
        End If

        ' The panel is visible only when Load found a stored glass production date, so hidden
        ' dates are never shifted.
        If pnlTemper.Visible Then
            If difference = 0 Then
                dtGlassProd.Value = MyOrder(48)
                dtBranchDel.Value = MyOrder(49)
            ElseIf difference > 0 Then
                dtGlassProd.Value = calculateDaysAfter(difference, MyOrder(48), "")
                dtBranchDel.Value = calculateDaysAfter(difference, MyOrder(49), "")
            Else
                dtGlassProd.Value = calculateDaysBefore(-difference, MyOrder(48), "")
                dtBranchDel.Value = calculateDaysBefore(-difference, MyOrder(49), "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order, and the first failure shows its own message and returns False.
    ''' Hidden date controls are skipped. Transfer and glass production must fall strictly before
    ''' the delivery date, while branch delivery may fall on the same day.
    ''' </summary>
    Private Function ValidEntries() As Boolean
        If tTracking.Text = "" Then
            MsgBox("TID required", vbCritical, "Invalid TID")
            Return False
        ElseIf InStr(tTracking.Text, "-") = 0 Then
            MsgBox("Invalid TID format", vbCritical, "Invalid TID")
            Return False
        End If

        If dtETA.Value < Today Then
            MsgBox("ETA must be today or greater", vbCritical, "Invalid Date")
            Return False
        End If

        If dtTransfer.Visible And dtTransfer.Value >= dtETA.Value Then
            MsgBox("Transfer Date must be before Customer Delivery Date", vbCritical, "Invalid Date")
            Return False
        End If

        If pnlTemper.Visible And dtGlassProd.Value >= dtETA.Value Then
            MsgBox("Glass Production Date must be before Customer Delivery Date", vbCritical, "Invalid Date")
            Return False
        End If
        If pnlTemper.Visible And dtBranchDel.Value > dtETA.Value Then
            MsgBox("Branch Delivery Date must be before or equal to Customer Delivery Date", vbCritical, "Invalid Date")
            Return False
        End If

        ' Calendar checks come last, so a date that is both out of order and on a weekend reports
        ' only the ordering error.
        If (isWeekend(dtETA.Text) Or isHoliday(dtETA.Text)) Then
            MsgBox("Estimated Delivery date is a weekend or holiday", vbCritical, "Invalid Date")
            Return False
        End If
        If dtTransfer.Visible AndAlso (isWeekend(dtTransfer.Text) Or isHoliday(dtTransfer.Text)) Then
            MsgBox("Transfer date is a weekend or holiday", vbCritical, "Invalid Date")
            Return False
        End If
        If pnlTemper.Visible AndAlso (isWeekend(dtGlassProd.Text) Or isHoliday(dtGlassProd.Text)) Then
            MsgBox("Glass Production date is a weekend or holiday", vbCritical, "Invalid Date")
            Return False
        End If
        If pnlTemper.Visible AndAlso (isWeekend(dtBranchDel.Text) Or isHoliday(dtBranchDel.Text)) Then
            MsgBox("Branch Delivery date is a weekend or holiday", vbCritical, "Invalid Date")
            Return False
        End If

        Return True
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Not ValidEntries() Then Return
        ' The button stays disabled because the form closes on success, and this stops a second
        ' click from saving twice.
        btnSave.Enabled = False

        Dim alternatShipping As String = cmbAltShip.SelectedIndex

        Dim soldTo As String = txtShipTo.Text.Replace(vbCrLf, ";;")
        ' Dates from hidden controls are saved as empty strings, so a save never invents them.
        Dim glassProdDate As String = IIf(pnlTemper.Visible, dtGlassProd.Text, "")
        Dim brDeliveryDate As String = IIf(pnlTemper.Visible, dtBranchDel.Text, "")
        Dim transferDate As String = IIf(dtTransfer.Visible, dtTransfer.Text, "")
        Dim locations As String = ""

        ' Appends "-r" at most once: "X" becomes "X-r", and "X-r" stays unchanged.
        Dim AltShipTxt As String = IIf(_Right(MyOrder(37), 2) = "-r", MyOrder(37), MyOrder(37) + "-r")

        Dim WoTOs As New List(Of String())

        ' Every serial gets the same form values. incrementBuckets is called with True before the
        ' config update and with False after it.
        For n As Integer = 0 To Serials.GetUpperBound(0)
            incrementBuckets(Serials(n, 0), True)
            dbConfigDateChange(Serials(n, 0), tTracking.Text, alternatShipping, soldTo, dtETA.Text, transferDate, AltShipTxt, glassProdDate, brDeliveryDate, txtRoute.Text, txtRouteN.Text)
            incrementBuckets(Serials(n, 0), False)
            logScan(Serials(n, 0), "Due Date Change", $"Date changed from {CDate_(dtETA.Tag, "M/d/yy")} to {CDate_(dtETA.Value, "M/d/yy")}")

            ' locations is a comma-terminated list of codes, for example "01,11,", and toAddress
            ' and ccAddress depend on that trailing comma. The TID prefix is the same for every
            ' serial, so it is added only once.
            Dim config As String = _Left(tTracking.Text, 2)
            If InStr(locations, config) = 0 Then locations += config + ","
            dbUpdateSO_Due(Serials(n, 0), dtETA.Text)

            Dim assemblies(,) As String = dbGetAssemblyTransactions(Serials(n, 0))

            For i As Integer = 0 To assemblies.GetUpperBound(0)
                Dim woPlant As String = ""
                Dim woDue As String = ""
                Dim toSource As String = ""
                Dim toDestination As String = ""
                ' woPlant and woDue start out empty. The WO and TO updates and the locations list
                ' use whatever SetWoVals leaves in them.
                SetWoVals(assemblies(i, 4), assemblies(i, 3), assemblies(i, 9),
                          woPlant, woDue, dtETA.Text, dtGlassProd.Text, dtBranchDel.Text, dtTransfer.Text)
                dbUpdateWO_Due(Serials(n, 0), assemblies(i, 1), woDue)
                If InStr(locations, woPlant) = 0 Then locations += woPlant + ","
                SetToVals(assemblies(i, 4), assemblies(i, 3), assemblies(i, 9),
                          toSource, toDestination, woDue, dtBranchDel.Text, dtTransfer.Text)
                ' The transfer also takes the work order's due date, not a separate transfer date.
                dbUpdateTO_Due(Serials(n, 0), assemblies(i, 1), woDue)
                If InStr(locations, toDestination) = 0 Then locations += toDestination + ","
            Next
            Dim AssyWoToRcds(,) As String = dbGetAssemblyWOsAndTOs(Serials(n, 0))
            For w As Integer = 0 To AssyWoToRcds.GetUpperBound(0)
                ' The array has six slots, but only 0 to 3 are filled. They become the Assembly,
                ' Order, Qty and Due columns of the email table.
                Dim woTo(5) As String
                woTo(0) = AssyWoToRcds(w, 1)
                woTo(1) = AssyWoToRcds(w, 6)
                woTo(2) = AssyWoToRcds(w, 8)
                woTo(3) = AssyWoToRcds(w, 14)
                WoTOs.Add(woTo)
            Next
        Next
        ' MyOrder is reloaded from the first serial so the calling code sees the saved values.
        ' This needs at least one row in Serials.
        MyOrder = dbConfig(Serials(0, 0))
        MsgBox("Changes Complete")
        sendThisEmail(locations, WoTOs)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub sendThisEmail(loc As String, WoTos As List(Of String()))
        ' Recipients, subject, coloration flags and the order header all come from the first
        ' serial. The plain body holds one load sheet per serial, joined by ";;".
        Dim values() As String = dbConfig(Serials(0, 0))
        Dim colorations As String = values(11)
        Dim toList As String = toAddress(loc, values(47), values(46), colorations)
        Dim ccList As String = ccAddress(loc)
        Dim subject As String = $"TID : {values(14)} Due Date Changed"
        Dim body As String = ""
        For n As Integer = 0 To Serials.GetUpperBound(0)
            Dim vals() As String = dbConfig(Serials(n, 0))
            If n > 0 Then body += ";;"
            body += mSalesOrder.createLoadSheet(vals)
        Next

        ' The label reads "Configurations" when Serials has more than one row.
        Dim configS As String = IIf(UBound(Serials, 1) > 0, "s", "")
        Dim htmlBody As String = $"Configuration{configS} Ordered on {values(17)} by {values(16)}.<br><br>" _
            & $"Due Date Changed From {CDate_(dtETA.Tag, "M/d/yy")} To {CDate_(dtETA.Value, "M/d/yy")} by {MyUser(3)}.<br> " _
            & "<br> <br> "
        If colorations.Contains("3RD") Then htmlBody += "Configuration contained 3rd party parts<br> <br> "
        If colorations.Contains("PC") Then htmlBody += "Configuration required Powder Coating<br> <br> "
        htmlBody += "<p> Work Order and Transfer NEW due dates "
        htmlBody += "<table>"
        htmlBody += "<tr>"
        htmlBody += "  <th>Assembly</th>"
        htmlBody += "  <th>Order</th>"
        htmlBody += "  <th>Qty</th>"
        htmlBody += "  <th>Due</th>"
        htmlBody += "</tr>"
        For n As Integer = 0 To WoTos.Count - 1
            Dim wto() As String = WoTos(n)
            htmlBody += "<tr>"
            htmlBody += $"  <td>{wto(0)}</td>"
            htmlBody += $"  <td>{wto(1)}</td>"
            htmlBody += $"  <td>{wto(2)}</td>"
            htmlBody += $"  <td>{wto(3)}</td>"
            htmlBody += "</tr>"
        Next
        htmlBody += "</table>"
        htmlBody += "<br> <br> "
        sendEmail(toList, ccList, body, subject, htmlBody, False)
    End Sub
    ''' <summary>
    ''' Split on the trailing comma leaves an empty last element, which the loop skips. For "11,16,"
    ''' the array is {"11","16",""} with UBound 2, so only indexes 0 and 1 are checked. Area "16"
    ''' adds each of its recipients only when its matching flag is not "0".
    ''' </summary>
    Private Function toAddress(loc As String, t As String, h As String, color As String) As String
        Dim areas() As String = Split(loc, ",")
        Dim rtn As New List(Of String)
        For n As Integer = 0 To UBound(areas) - 1
            If areas(n) = "11" Then rtn.Add("FLTemp@company.example")
            If areas(n) = "16" And t <> "0" Then rtn.Add("NCThin@company.example")
            If areas(n) = "16" And h <> "0" Then rtn.Add("NCHeavy@company.example")
            If areas(n) = "01" Then rtn.Add("SRQLogistics@company.example")
            If areas(n) = "06" Then rtn.Add("NCLogistics@company.example")
            If areas(n) = "07" Then rtn.Add("PtOLogistics@company.example")
        Next
        ' Coloration recipients are added regardless of location, so an address can appear twice
        ' in the list.
        If color.Contains("3RD") Or color.Contains("PC") Then rtn.Add("purchasing.sarasota@company.example")
        If color.Contains("PC") Then
            rtn.Add("SRQLogistics@company.example")
            rtn.Add("aSmith@company.example")
            rtn.Add("bJones@company.example")
        End If
        ' With no matching area or coloration, a single fallback address is returned so the email
        ' still has a recipient.
        If rtn.Count = 0 Then
            Return "me@my.example"
        End If
        Return Join(rtn.ToArray, ";")
    End Function
    ''' <summary>
    ''' Reads the same trailing-comma list as toAddress. The unconditional add runs once per area,
    ''' so that recipient repeats for each code, and an empty location list returns an empty string.
    ''' </summary>
    Private Function ccAddress(loc As String) As String
        Dim areas() As String = Split(loc, ",")
        Dim rtn As New List(Of String)
        For n As Integer = 0 To UBound(areas) - 1
            If areas(n) = "03" Then rtn.Add("cBrown@company.example")
            If areas(n) = "03" Then rtn.Add("dWilson@company.example")
            If areas(n) = "04" Then rtn.Add("eTaylor@company.example")
            If areas(n) = "03" Then rtn.Add("fClark@company.example")
            If areas(n) = "04" Then rtn.Add("fClark@company.example")
            If areas(n) = "06" Then rtn.Add("fClark@company.example")
            If areas(n) = "07" Then rtn.Add("gLewis@company.example")
            rtn.Add("hWalker@company.example")
        Next
        Return Join(rtn.ToArray, ";")
    End Function
End Class
