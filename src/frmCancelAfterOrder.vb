' Lets the user cancel an already ordered TID after the fact, covering every configuration under
' it. When the form is shown, it lists each configuration's transactions and blocks cancellation
' if anything is built or has glass started. The cancel button becomes available only after a
' reason is typed. Clicking it walks the listed rows per configuration serial, deletes each one
' through mNetSuite, updates the database and logs the scan. It then emails load sheets to
' recipients chosen from the collected locations and the configuration's color codes.
Option Explicit On

Public Class frmCancelAfterOrder

    ''' <summary>
    ''' The caller sets TID before showing the form. complete becomes True only after a confirmed
    ''' cancel, so the caller can read it once the form closes.
    ''' </summary>
    Public TID As String
    Public complete As Boolean


    ''' <summary>
    ''' Holds one row per configuration, with the serial in column 0. It is filled when the form is
    ''' shown and later read by the cancel and email code.
    ''' </summary>
    Private serials(-1, -1) As String
    ''' <summary>
    ''' Saved on right-click so the copy menu knows which cell was under the mouse.
    ''' </summary>
    Private hit As ListViewHitTestInfo


    ''' <summary>
    ''' Wired to Shown rather than Load, so the list is filled after the form is displayed.
    ''' </summary>
    Private Sub frmCancelAfterOrder_Load(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.Text = Me.Text & $" : {TID}"

        lblNote.Text = "This is a new feature available since enabling the PRINEMEX Production process. The new process produces many more NetSuite records than before. " &
                        "Cancelling an order therefore means cancelling many more things. Listed above are all the items " &
                        $"created in NS when the order was Submitted.{vbCrLf & vbCrLf}This feature will handle cancelling " &
                        "items in both QEC && NS and generate an email for communicating downstream to Tempering && Logistics"

        serials = dbGetSerialsByTID(TID)
        ' UBound on the first dimension is above 0 only when there are two or more configurations.
        If UBound(serials) > 0 Then MsgBox($"This is a Multi-Configuraton TID{vbCrLf}All Configuration items will be canceled from here", 0 + MsgBoxStyle.Information, "Multi-Config Cancel")

        Dim subItem, numberBuilt, numberGlass As Integer

        'list all transactions of each configuration
        For n = 0 To UBound(serials)
            ' subItem is a running row index across all configurations, because each
            ' configuration's rows are appended to the same list.
            Dim m(,) As String = dbTransactionsForCancel(serials(n, 0))
            For i = 0 To UBound(m)
                LV1.Items.Add(m(i, 2)) 'type
                ' The tooltip records which serial owns the row; btnCancel_Click uses it to
                ' process rows per configuration.
                LV1.Items(subItem).ToolTipText = serials(n, 0) 'QEC ID for this transaction
                LV1.Items(subItem).SubItems.Add(m(i, 3)) 'build location
                LV1.Items(subItem).SubItems.Add(m(i, 4)) 'ship location
                LV1.Items(subItem).SubItems.Add(m(i, 5)) 'NetSuite ID
                LV1.Items(subItem).SubItems.Add(m(i, 6)) 'NetSuite name

                LV1.Items(subItem).SubItems.Add(m(i, 10)) 'Is Built

                ' Column 10 is summed as a number, so any nonzero built flag blocks cancellation
                ' below.
                numberBuilt += CDbl(m(i, 10))

                subItem += 1
            Next
        Next

        'the Glass Transaction
        For n = 0 To UBound(serials)
            numberGlass += belratoGetGlassStarted(serials(n, 0))
        Next

        Dim msg As String
        'Cancellation is not allowed if items are already built
        If numberBuilt > 0 Then
            ' Built is checked before glass, so only one message appears. Either case hides the
            ' reason box, so the button cannot be re-enabled by typing.
            msg = $"One or more items are already Built !{vbCrLf}Unbuild items in QEP to continue."
            MsgBox(msg, 0 + MsgBoxStyle.Critical, "In Process")
            txtReason.Visible = False
            btnCancel.Enabled = False
        ElseIf numberGlass > 0 Then
            msg = $"One or more items have Glass Started !{vbCrLf}Have tempering cancel glass in BELRATO."
            MsgBox(msg, 0 + MsgBoxStyle.Critical, "In Process")
            txtReason.Visible = False
            btnCancel.Enabled = False
        End If

    End Sub


    Private Sub txtReason_changed(sender As Object, e As EventArgs) Handles txtReason.TextChanged
        ' The reason must contain "cancel" in any case and be longer than 6 characters. For
        ' example, "Cancel" alone fails, while "cancelled" passes.
        If InStr(txtReason.Text.ToLower, "cancel") > 0 And Len(txtReason.Text) > 6 Then
            lblReason.Visible = False
            btnCancel.Enabled = True
        Else
            lblReason.Visible = True
            btnCancel.Enabled = False
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Dim msg = MsgBox("Are you sure you want to cancel this ordered configuration?", MsgBoxStyle.YesNo, "Cancel!")
        If msg = MsgBoxResult.Yes Then
            'Cancel in NetSuite object
            mNetSuite.prepNS(Me)
            Dim locationIDs As String = "", shipping As String = ""

            For n = 0 To UBound(serials)
                Dim serial As String = serials(n, 0) 'creator serial

                ' With 3 rows, i runs -2, -1, 0, so rows 2, 1, 0 are visited. Removing a row
                ' therefore never shifts a row that is still to be visited.
                For i = 0 - (LV1.Items.Count - 1) To 0
                    'i is negative, work backwards
                    If LV1.Items(0 - i).ToolTipText <> serial Then Continue For
                    ' Builds a comma-terminated list of distinct build locations, such as
                    ' "11,16,". The email functions split this list later.
                    If InStr(locationIDs, LV1.Items(0 - i).SubItems(1).Text) = 0 Then
                        locationIDs &= LV1.Items(0 - i).SubItems(1).Text & ","
                    End If

                    Dim netsuiteID As String = LV1.Items(0 - i).SubItems(3).Text
                    Dim subItemtext As String = LV1.Items(0 - i).SubItems(0).Text
                    Dim loc As String = LV1.Items(0 - i).SubItems(4).Text
                    Dim transactionType As String = "Delete Assembly"

                    ' Type codes S, W and T select their own action; any other code is treated as
                    ' an assembly delete. shipping keeps the last S row's location and carries
                    ' over between configurations.
                    If subItemtext = "S" Then
                        shipping = loc
                        transactionType = "Close Sales Order"
                    End If
                    If subItemtext = "W" Then transactionType = "Cancel Work Order"
                    If subItemtext = "T" Then transactionType = "Close Transfer Order"

                    ' The fifth column, filled from m(i, 6), is passed as the location.
                    mNetSuite.DeleteTransaction(serial, netsuiteID, subItemtext, transactionType, loc)

                    'remove line item from the list
                    LV1.Items(0 - i).Remove()
                    LV1.Refresh()

                Next

                'cancel all child transactions
                dbCancelTransactions(serial)

                'mark the configuration cancelled and release its buckets
                dbConfigUpdateStatusAndReason(serial, ConfigStatus.CancelledAfterOrder, txtReason.Text)
                ' This runs after all of this serial's rows have been deleted and removed. It
                ' cancels the database child transactions, stores the reason with the new status,
                ' then logs the scan.
                incrementBuckets(serial, True)

                'log the scan
                logScan(serial, shipping, "Cancel After Order")

            Next

            'E-mail for shipping Logistics
            sendThisEmail(locationIDs)

            ' The No branch leaves complete False.
            complete = True
            Me.Close()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub sendThisEmail(loc As String)
        ' Header fields such as TID, dates, names, reason and color come from the first
        ' configuration only.
        Dim h() As String = dbConfig(serials(0, 0))
        Dim color As String = h(11)
        Dim toline As String = toAddress(loc, h(47), h(46), color)
        Dim ccline As String = ccAddress(loc)
        Dim subjectline As String = $"TID : {h(14)} Canceled After Ordered"
        Dim att As String = ""

        For n = 0 To UBound(serials)
            Dim r() = dbConfig(serials(n, 0))
            ' One load sheet is made per configuration, joined by ";;" into a single attachment
            ' string.
            If n > 0 Then att &= ";;"
            att &= mSalesOrder.createLoadSheet(r)
        Next

        Dim s As String = CStr(IIf(UBound(serials) > 0, "s", "")) 'pluralize

        Dim body As String
        body = $"Configuration{s} Ordered on {h(17)} by {h(16)} " &
               $"then Cancelled on {h(10)} by {h(9)}.<br> " &
               $"Reason Given :<br>&emsp;{h(69).Replace(vbNewLine, "<br>&emsp;")}<br><br> "
        ' The color text drives both the extra body lines and, in toAddress, the extra recipients.
        If color.Contains("3RD") Then body &= "Configuration contained 3rd party parts<br> <br> "
        If color.Contains("PC") Then body &= "Configuration required Powder Coating<br> <br> "


        mOutlook.sendEmail(toline, ccline, att, subjectline, body, False)

    End Sub

    Private Function toAddress(loc As String, t As String, h As String, color As String) As String
        Dim location = Split(loc, ",")
        Dim l As New List(Of String)

        ' The trailing comma leaves an empty last element. For "11,16," Split gives three items,
        ' and the loop checks only "11" and "16".
        For n = 0 To UBound(location) - 1
            If location(n) = "11" Then l.Add("FLTemp@company.example") 'FL Temp Tech
            ' Location 16 adds each tech only when its matching value is not "0".
            If location(n) = "16" And t <> "0" Then l.Add("NCThin@company.example") 'NC Thin Tech
            If location(n) = "16" And h <> "0" Then l.Add("NCHeavy@company.example") 'NC Heavy Tech
            If location(n) = "01" Then l.Add("SRQLogistics@company.example") 'FL Logistics
            If location(n) = "06" Then l.Add("NCLogistics@company.example") 'NC Logistics
            If location(n) = "07" Then l.Add("PtOLogistics@company.example")
        Next

        If color.Contains("3RD") Or color.Contains("PC") Then l.Add("purchasing.sarasota@company.example")

        If color.Contains("PC") Then
            'let them know to keep it stored safely for our logistics team to pick and deliver to FL
            l.Add("SRQLogistics@company.example")

            'if pick up is determined it will be in FL (florida) and logistics won't be needed to deliver.
            l.Add("pc.contact1@company.example")
            l.Add("pc.contact2@company.example")
        End If

        ' If no location matches and the color has neither code, a single fixed address is
        ' returned.
        If l.Count = 0 Then
            Return "me@my.com"
        Else
            Return Join(l.ToArray, ";")
        End If
    End Function

    Private Function ccAddress(loc As String) As String
        'Service managers
        Dim location = Split(loc, ",")
        Dim l As New List(Of String)

        ' This uses the same trailing-comma handling. The IT address is always added afterward, so
        ' the result is never empty.
        For n = 0 To UBound(location) - 1

            If location(n) = "03" Then l.Add("service1@company.example")
            If location(n) = "03" Then l.Add("service2@company.example")
            If location(n) = "04" Then l.Add("service3@company.example")
            If location(n) = "04" Then l.Add("service4@company.example")

        Next

        'IT to monitor the order processing
        l.Add("it.monitor@company.example")
        Return Join(l.ToArray, ";")
    End Function


    Private Sub LVT_MouseDown(sender As Object, e As MouseEventArgs) Handles LV1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only right-clicks record the hit test and open the popup menu at the cursor.
            hit = LV1.HitTest(e.Location)
            Popup.Show(sender, e.Location)
        End If
    End Sub

    Private Sub mnuCopyCell_Click(sender As Object, e As EventArgs) Handles mnuCopyCell.Click
        ' Clicking empty space gives no subitem, so nothing is copied. Copied text gets a trailing
        ' space.
        If hit.SubItem IsNot Nothing Then
            Clipboard.SetText($"{hit.SubItem.Text} ")
            If ProgrammerMe() Then MsgBox(hit.SubItem.Text)
        End If
    End Sub


End Class
