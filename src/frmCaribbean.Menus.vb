' A partial form that handles the Caribbean configuration's menu, button and combo-box events.
' Picking a stock size or handle fills the door size, handle boxes and handle position. The
' add-panel buttons open a dialog for the next free slot in mPacific's left or right panel array.
' Menu items open modal dialogs for options, attachments, glass and BOM views, customers and sales
' orders, and most handlers end with Display so the form redraws. Export, save and submit are
' blocked while the help box text contains "ERROR". SerialNum, MyOrder and OK_toMaintain are
' shared with saveThis, createNew and mnuSubmit_Click, which reread them from the database or
' reset them.
Partial Public Class frmCaribbean
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Joined after heavy to build the lead-time string passed to the sales-order dialog on submit.
    ''' </summary>
    Dim fab As String
    ''' <summary>
    ''' Read only by projectName, which uses element 2 as the builder text for a new configuration.
    ''' </summary>
    Dim Project() As String

    ''' <summary>
    ''' Set per handle type by cmbHandle_SelectedIndexChanged; centerHandle subtracts half its value
    ''' from the computed position.
    ''' </summary>
    Friend WithEvents txtPS As DimensionBox
    ''' <summary>
    ''' Set alongside txtPS for each handle type; it is editable only for handle indexes 17 and 18.
    ''' </summary>
    Friend WithEvents txtTB As DimensionBox
    ''' <summary>
    ''' Its text carries the error state: hasErrors looks for "ERROR", and saveThis writes an
    ''' "ERRORS" block here when the stored status has changed.
    ''' </summary>
    Friend WithEvents txtHelp As System.Windows.Forms.TextBox
    Friend WithEvents cmbColor As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Copies the chosen glass text into every existing panel on both sides; the loop bound comes
    ''' from LeftPanel, so RightPanel must have at least as many slots.
    ''' </summary>
    Private Sub resetPanelGlass() 'pre 2.9
        For x As Integer = 0 To UBound(mPacific.LeftPanel)
            If Not mPacific.LeftPanel(x) Is Nothing Then mPacific.LeftPanel(x).pGlColor = cmbGlass.Text
            If Not mPacific.RightPanel(x) Is Nothing Then mPacific.RightPanel(x).pGlColor = cmbGlass.Text
        Next x
    End Sub

    Private Sub cmbStock_DropDown(sender As Object, e As EventArgs) Handles cmbStock.DropDown
        Dim junk As Single = mCaribbeanGlassCalc.doorHeightDeduct(1, 1)
        cmbStock.Items.Clear()
    End Sub
    ''' <summary>
    ''' Stock items read as "&lt;width&gt; x &lt;height&gt;"; this takes the text before the first
    ''' "x", e.g. "36 x 80" gives InStr 4, so the first 3 characters, trimmed to "36", go to Decm.
    ''' </summary>
    Private Function readWidth() As String
        Dim wk As Integer = InStr(cmbStock.SelectedItem, "x") - 1
        Return Decm((_Left(cmbStock.SelectedItem, wk)).Trim)
    End Function
    ''' <summary>
    ''' Skips the "x" and the character after it, e.g. "36 x 80" reads from position 5, giving "
    ''' 80", trimmed to "80" before Decm.
    ''' </summary>
    Private Function readHeight() As String
        Dim wk As Integer = InStr(cmbStock.SelectedItem, "x") + 1
        Return Decm(Mid(cmbStock.SelectedItem, wk).Trim)
    End Function
    ''' <summary>
    ''' Applies a picked stock size, shifts every panel by the height change, recenters the handle
    ''' and clears the selection so the same size can be picked again.
    ''' </summary>
    Private Sub cmbStock_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStock.SelectedIndexChanged
        If cmbStock.SelectedIndex >= 0 Then
            Dim widths As String = readWidth()
            Dim heights As String = readHeight()
            ' oldHeight is captured before txtDH changes, so the difference passed on is new minus
            ' old; e.g. 80 to 84 adds 4 to each panel height.
            oldHeight = txtDH.Text
            txtDW.Text = widths
            txtDH.Text = heights
            AdjustPanelHeights(dbl(txtDH.Text) - oldHeight)
        End If
        txtPB.Text = centerHandle()
        ' Setting -1 raises this event again; the guard above skips the size step on that nested
        ' pass, though centerHandle and Display run once more.
        cmbStock.SelectedIndex = -1
        Display()
    End Sub
    ''' <summary>
    ''' Works from the door height minus doorHeightDeduct. If that exceeds twice 39.78125 (79.5625),
    ''' it uses RoundUp16 of 39.78125; otherwise it uses RoundUp16 of half the remainder. Both
    ''' subtract half of txtPS, e.g. remainder 70 with txtPS 8 gives RoundUp16(35) - 4. A remainder
    ''' of zero or less reaches no Return, so the result is 0.
    ''' </summary>
    Function centerHandle() As Double
        Dim newPH, wk, lowLim As Double
        newPH = Nothing
        wk = CDbl(txtDH.Text) - mCaribbeanGlassCalc.doorHeightDeduct(txtDH.Text, txtDH.Text)
        lowLim = 39.78125
        If wk > 2 * lowLim Then
            Return RoundUp16(lowLim) - (txtPS.Text) / 2
        ElseIf wk > 0 Then
            newPH = RoundUp16(wk / 2) - (txtPS.Text) / 2
            Return newPH
        End If
    End Function
    ''' <summary>
    ''' Both boxes are locked first, and only cases 16, 17 and 18 unlock one or both. Under the
    ''' System position option, txtPE is set to 3 beforehand, and afterwards the position and hole
    ''' are recalculated so the centering uses the new txtPS.
    ''' </summary>
    Private Sub cmbHandle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHandle.SelectedIndexChanged
        If optHandlePosition = HandlePositions.System Then txtPE.Text = 3
        txtPS.Enabled = False
        txtTB.Enabled = False
        Select Case cmbHandle.SelectedIndex
            Case 0 '"Pac Recess 7/16 x 8
                txtPS.Text = 8
                txtTB.Text = 0
            Case 1 '"Gold Recess 7/16 x 8
                txtPS.Text = 8
                txtTB.Text = 0
            Case 2 '"Silver Recess 7/16 x 8
                txtPS.Text = 8
                txtTB.Text = 0
            Case 3 '"Bronze Recess 7/16 x 8
                txtPS.Text = 8
                txtTB.Text = 0
            Case 4 '"Balck Recess 7/16 x 8
                txtPS.Text = 8
                txtTB.Text = 0
            Case 5 '"Chrome Recess 7/16 x 8
                txtPS.Text = 8
                txtTB.Text = 0
            Case 6 '"Bronze 7/16"
                txtPS.Text = 6
                txtTB.Text = 0
            Case 7 '"Black 7/16" Pm or Cap
                txtPS.Text = 6
                txtTB.Text = 0
            Case 8 '"Chrome 7/16" Palm Pull
                txtPS.Text = 6
                txtTB.Text = 0
            Case 9 '1/2" Round Ring
                txtPS.Text = 6
                txtTB.Text = 0
            Case 10 'E2 Windbar 1/2" S/S
                txtPS.Text = 6
                txtTB.Text = 0
            Case 11 '"No Pull 1/2" Round Tube
                txtPS.Text = 6
                txtTB.Text = 0
            Case 12 '"Crescent R/Alum: 1/2"(rd)
                txtPS.Text = 8
                txtTB.Text = 20
            ' Overrides the txtPE value set at the top of the handler.
            Case 13 'Graceline Dual Pull
                txtPS.Text = 0
                txtTB.Text = 24
                txtPE.Text = 2
            Case 14 'CC Flush Pull (Tube) Bar C1&C2
                txtPS.Text = 24
                txtTB.Text = 0
            Case 15 'Plastic 7/16 Passage Pull
                txtPS.Text = 0
                txtTB.Text = 0
            Case 16 '2.44 - "C1 or C2 Cabinet" - Allow Handle width adjustment
                txtPS.Text = 6
                txtTB.Text = 0
                txtPS.Enabled = True
            Case 17 '"WMB2"
                txtPS.Text = 0
                txtTB.Text = 24
                txtTB.Enabled = True
            Case 18 '"C-Bar Pull"
                txtPS.Text = 8
                txtTB.Text = 20
                txtPS.Enabled = True
                txtTB.Enabled = True
            ' Unlisted indexes, including -1, keep the previous txtPS and txtTB values but still
            ' leave both boxes locked.
            Case Else

        End Select
        If optHandlePosition = HandlePositions.System Then txtPB.Text = centerHandle()
        If optHandlePosition = HandlePositions.System Then cmbHole.Text = "7/16"
        Display()
    End Sub
    ''' <summary>
    ''' Double-clicking refills the total from LevelOpening of the door width.
    ''' </summary>
    Private Sub txtTotal_DoubleClick(sender As Object, e As EventArgs) Handles txtTotal.DoubleClick
        txtTotal.Text = LevelOpening(txtDW.Text)
        Display()
    End Sub

    Private Sub txtH_DoubleClick(sender As Object, e As EventArgs) Handles txtDH.DoubleClick
        Display()
    End Sub
    ''' <summary>
    ''' Adds the difference to all three height fields of every existing panel on both sides. A zero
    ''' difference skips the loop, but oldHeight is still resynced to txtDH so the next difference
    ''' starts from the current height.
    ''' </summary>
    Private Sub AdjustPanelHeights(htDif As Single)
        If Not htDif = 0 Then
            For x As Integer = 0 To UBound(mPacific.LeftPanel)
                If Not mPacific.LeftPanel(x) Is Nothing Then
                    mPacific.LeftPanel(x).pHeight += htDif
                    mPacific.LeftPanel(x).pHeight2 += htDif
                    mPacific.LeftPanel(x).uHeight += htDif
                End If
                If Not mPacific.RightPanel(x) Is Nothing Then
                    mPacific.RightPanel(x).pHeight += htDif
                    mPacific.RightPanel(x).pHeight2 += htDif
                    mPacific.RightPanel(x).uHeight += htDif
                End If
            Next x
        End If
        oldHeight = txtDH.Text
    End Sub

    ''' <summary>
    ''' Opens the add-panel dialog for the first empty left slot, prefilled with door size, total,
    ''' level and glass. The message appears only when every slot is filled, e.g. with 3 slots all
    ''' used, x reaches 2 and it reads "3 panels...".
    ''' </summary>
    Private Sub btnAddLeftPanel_Click(sender As Object, e As EventArgs) Handles btnAddLeftPanel.Click
        Dim x As Integer
        For x = 0 To UBound(mPacific.LeftPanel)
            If x = UBound(mPacific.LeftPanel) And Not mPacific.LeftPanel(x) Is Nothing Then
                MsgBox(mPacific.LeftPanel.Length & " panels to one side of the door allowed", MsgBoxStyle.Critical, "Max Panels")
                Exit For
            End If
            If mPacific.LeftPanel(x) Is Nothing Then
                frmCarAddPanel.thisIndex = x
                frmCarAddPanel.thisLocation = iLoc.iLeft
                frmCarAddPanel.thisThick = 0.25
                frmCarAddPanel.thisTotal = txtTotal.Text
                frmCarAddPanel.thisDoorW = txtDW.Text
                frmCarAddPanel.thisDoorH = txtDH.Text
                frmCarAddPanel.thisUnitH = txtDH.Text
                frmCarAddPanel.thisLevB = lblLev.Text
                frmCarAddPanel.thisGlass = cmbGlass.Text
                frmCarAddPanel.ShowDialog()
                ' Whatever the dialog leaves in thisPanel is stored in the slot.
                mPacific.LeftPanel(x) = frmCarAddPanel.thisPanel
                ' Only a newly saved panel, not an edit, turns a special outage on the left wall
                ' label into Plumb with zero distance.
                If Not frmCarAddPanel.editMode And frmCarAddPanel.saved Then
                    If hasSpecialOutage(lblLW.Text) Then
                        lblLW.Text = "Plumb"
                        lblPlumbDistL.Text = "0"
                    End If
                End If
                ' Disposing the default instance makes the next use of frmCarAddPanel a fresh
                ' dialog.
                frmCarAddPanel.Dispose()
                Exit For
            End If
        Next x
        Display()
    End Sub
    ''' <summary>
    ''' Mirrors btnAddLeftPanel_Click for the right side, using RightPanel and the right wall
    ''' labels.
    ''' </summary>
    Private Sub btnAddRightPanel_Click(sender As Object, e As EventArgs) Handles btnAddRightPanel.Click
        Dim x As Integer
        For x = 0 To UBound(mPacific.RightPanel)
            If x = UBound(mPacific.RightPanel) And Not mPacific.RightPanel(x) Is Nothing Then
                MsgBox(mPacific.RightPanel.Length & " panels to one side of the door allowed", MsgBoxStyle.Critical, "Max Panels")
                Exit For
            End If
            If mPacific.RightPanel(x) Is Nothing Then
                frmCarAddPanel.thisIndex = x
                frmCarAddPanel.thisLocation = iLoc.iRight
                frmCarAddPanel.thisThick = 0.25
                frmCarAddPanel.thisTotal = txtTotal.Text
                frmCarAddPanel.thisDoorW = txtDW.Text
                frmCarAddPanel.thisDoorH = txtDH.Text
                frmCarAddPanel.thisUnitH = txtDH.Text
                frmCarAddPanel.thisLevB = lblLev.Text
                frmCarAddPanel.thisGlass = cmbGlass.Text
                frmCarAddPanel.ShowDialog()
                mPacific.RightPanel(x) = frmCarAddPanel.thisPanel
                If Not frmCarAddPanel.editMode And frmCarAddPanel.saved Then
                    If hasSpecialOutage(lblRW.Text) Then
                        lblRW.Text = "Plumb"
                        lblPlumbDistR.Text = "0"
                    End If
                End If
                frmCarAddPanel.Dispose()
                Exit For
            End If
        Next x
        Display()
    End Sub

    Private Sub mnuConvertDirect_Click(sender As Object, e As EventArgs) Handles mnuToDirect.Click
        saveAsDirectGlass()
    End Sub
    Private Sub mnuExport_Click(sender As Object, e As EventArgs) Handles mnuExport.Click
        ' Export is refused while the help box shows errors.
        If hasErrors() Then Exit Sub
        saveCaribbean()
    End Sub
    Private Sub mnuImport_Click(sender As Object, e As EventArgs) Handles mnuImport.Click
        openCaribbean()
    End Sub
    ''' <summary>
    ''' Reset runs before loadDefaults, so the defaults are applied to the cleared configuration
    ''' before redrawing.
    ''' </summary>
    Private Sub mnuReset_Click(sender As Object, e As EventArgs) Handles mnuReset.Click
        CaribbeanReset()
        loadDefaults()
        Display()
    End Sub
    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub mnuSettings_Click(sender As Object, e As EventArgs) Handles mnuSettings.Click

    End Sub
    Private Sub mnuOptions_Click(sender As Object, e As EventArgs) Handles mnuOptions.Click
        frmCaribbeanOptions.ShowDialog()
        frmCaribbeanOptions.Dispose()
        Display()
    End Sub
    Private Sub mnuDeductions_Click(sender As Object, e As EventArgs) Handles mnuDeductions.Click
    End Sub
    ''' <summary>
    ''' Saves silently first so attachments belong to a stored serial, then refreshes the count in
    ''' the menu text.
    ''' </summary>
    Private Sub mnuAttach_Click(sender As Object, e As EventArgs) Handles mnuAttach.Click
        saveThis(True)
        frmAttach.OK_toMaintain = OK_toMaintain
        frmAttach.ShowDialog()
        frmAttach.Dispose()
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
    End Sub
    ''' <summary>
    ''' Programmer() lets the view open despite errors; parts are recalculated first so the view
    ''' reflects the current inputs.
    ''' </summary>
    Private Sub mnuViewGlass_Click(sender As Object, e As EventArgs) Handles mnuViewGlass.Click
        If hasErrors() And Not Programmer() Then Exit Sub
        CalculateCaribbeanParts()
        frmGlassView.ShowDialog()
        frmGlassView.Dispose()
        Display()
    End Sub
    ''' <summary>
    ''' Same gating and recalculation as the glass view, for the BOM.
    ''' </summary>
    Private Sub mnuViewBom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuViewBom.Click
        If hasErrors() And Not Programmer() Then Exit Sub
        CalculateCaribbeanParts()
        frmBomView.ShowDialog()
        frmBomView.Dispose()
        Display()
    End Sub
    ''' <summary>
    ''' Saves silently, then requires no errors and a non-empty PO and builder before handing the
    ''' BOM, order, customer and serial to the sales-order dialog.
    ''' </summary>
    Private Sub mnuSubmit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSubmit.Click
        saveThis(True)
        If hasErrors() Then Exit Sub
        If tPO.Text.Trim = "" OrElse tBuilder.Text.Trim = "" Then
            MsgBox("PO and Builder information required", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Call updateUnitDetails()
        frmSalesOrder.thisPO = tPO.Text
        frmSalesOrder.thisBuilder = tBuilder.Text
        frmSalesOrder.leadTimes = heavy & fab
        frmSalesOrder.thisPrice = unitBOM.BomNetPrice
        ' When MyOrder(2) is 10, the price comes from MyOrder(21) instead of the BOM net price.
        If MyOrder(2) = 10 Then frmSalesOrder.thisPrice = MyOrder(21)
        frmSalesOrder.thisNORREVO = optNORREVO
        frmSalesOrder.thisBOM = unitBOM
        frmSalesOrder.thisCust = customer
        frmSalesOrder.thisOrder = MyOrder
        frmSalesOrder.thisSerial = SerialNum
        frmSalesOrder.restrictItemize = True
        frmSalesOrder.isThin = (heavy = "T")
        frmSalesOrder.hasPC = PowderCoat(cmbColor.Text)
        frmSalesOrder.ShowDialog()
        ' A created in-house order is reloaded from the database, and its BOM, glass and image are
        ' saved, plus a quote PDF if none is attached. Other outcomes only lock maintenance,
        ' depending on creation or the status in MyOrder(2).
        If inhouse And frmSalesOrder.createdThis Then
            MyOrder = dbConfig(SerialNum)
            Display()
            SaveBOM(SerialNum, "Caribbean")
            SaveGlass(SerialNum, True)
            PB1.Image = Camera.Bmp
            SaveImage(SerialNum, PB1.Image)
            If Not quoteAttached(SerialNum) Then saveQuotePdf(False)
            OK_toMaintain = False
        ElseIf frmSalesOrder.createdThis Then
            ' An order created outside in-house gets status 2 locally without a reload.
            MyOrder(2) = 2
            OK_toMaintain = False
        ElseIf CDbl(MyOrder(2)) = 8 And RoleIsCSR() Then 'CSR can pass through Accounting
            OK_toMaintain = False
        ElseIf CDbl(MyOrder(2)) = 9 Then 'Production uses carbon copy so no changes allowed
            OK_toMaintain = False
        End If
        ' PO and builder edited in the dialog are copied back before it is disposed.
        tPO.Text = frmSalesOrder.tPO.Text
        tBuilder.Text = frmSalesOrder.tBuilder.Text
        frmSalesOrder.Dispose()
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        Display()
    End Sub
    Private Sub mnuDefaults_Click(sender As Object, e As EventArgs) Handles mnuDefaultView.Click
        frmDefaults.CustomerNumber = tCust1.Text
        frmDefaults.ShowDialog()
        frmDefaults.Dispose()
    End Sub

    ''' <summary>
    ''' Each edit of the customer number looks the name up into tCust2.
    ''' </summary>
    Private Sub tCust1_TextChanged(sender As Object, e As EventArgs) Handles tCust1.TextChanged
        tCust2.Text = dbCustomerName(tCust1.Text)
    End Sub
    ''' <summary>
    ''' Copies the current configuration under a new serial. It needs no errors and a Yes, marks the
    ''' old serial inactive and copies attachments when there are any. It then resets the order
    ''' state and tags the serial "new", so the next saveThis inserts rather than updates.
    ''' </summary>
    Private Sub createNew()
        If hasErrors() = False Then
            If MsgBox("Are you sure you want to create a new configuraton like this one ?", MsgBoxStyle.YesNo, "Create New") = MsgBoxResult.No Then
                Exit Sub
            End If
        Else
            Exit Sub
        End If
        dbConfigInactive(SerialNum)
        Dim newSerial As Long = dbGetNextSerial()
        If dbl(dbAttachCount(SerialNum)) > 0 Then
            dbCopyAttachments(SerialNum, newSerial)
        End If
        SerialNum = newSerial
        ssSerial.Tag = "new"
        OK_toMaintain = True
        modifiedDescription = ""
        MyOrder = newOrder(SerialNum)
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        btnProject.Visible = False
        ssSerial.Text = SerialNum
        If Not inhouse Then
            tPO.Text = ""
        End If
        tBuilder.Text = projectName()
        Display()
    End Sub
    ''' <summary>
    ''' Any exception reading Project(2), such as an unset or too-short array, gives an empty name.
    ''' </summary>
    Private Function projectName() As String
        Try
            projectName = Project(2)
        Catch ex As Exception
            projectName = ""
        End Try
    End Function
    Private Sub mnuSaveAs_Click(sender As Object, e As EventArgs) Handles mnuNew.Click, btnNew.Click
        createNew()
    End Sub
    Private Sub mnuCustomer_Click(sender As Object, e As EventArgs) Handles mnuCustomer.Click, tCust1.DoubleClick
        selectCustomer()
        Display()
    End Sub
    ''' <summary>
    ''' Uses MyUser(5) as the location when tLoc is blank. Afterwards, customer(0) and customer(3)
    ''' fill number and location, and setting tCust1 also refreshes the name through its TextChanged
    ''' handler. Any failure reading the array stops the update at that point without a message.
    ''' </summary>
    Private Sub selectCustomer()
        frmCustomer.cust = tCust2.Text
        If tLoc.Text = "" Then
            frmCustomer.cloc = MyUser(5)
        Else
            frmCustomer.cloc = tLoc.Text
        End If
        frmCustomer.ShowDialog()
        frmCustomer.Dispose()
        Try
            tCust1.Text = customer(0)
            tLoc.Text = customer(3)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Any occurrence of "ERROR" in the help box counts, including "ERRORS" written by saveThis;
    ''' silent suppresses only the message.
    ''' </summary>
    Private Function hasErrors(Optional silent As Boolean = False) As Boolean
        If InStr(txtHelp.Text, "ERROR") Then
            If Not silent Then MsgBox("Check the help box for identified issues", MsgBoxStyle.Critical, "Correct Errors")
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Yes opens the date revision dialog and No does nothing. Cancel opens the cancel dialog with
    ''' the id from MyOrder(14) and closes this form once cancelling completes.
    ''' </summary>
    Private Sub btnReviseDate_Click(sender As Object, e As EventArgs) Handles btnReviseDate.Click
        Dim msg As String = "Yes - Change Dates" & vbCrLf & "No - Do Nothing" & vbCrLf & "Cancel - Cancel Order"
        Dim response As Integer = MsgBox(msg, MsgBoxStyle.YesNoCancel, "Change or Cancel")
        If response = MsgBoxResult.Yes Then
            frmReviseDate.ShowDialog()
            frmReviseDate.Dispose()
        ElseIf response = MsgBoxResult.Cancel Then
            frmCancelAfterOrder.TID = MyOrder(14)
            frmCancelAfterOrder.ShowDialog()
            If frmCancelAfterOrder.complete Then Me.Close()
            frmCancelAfterOrder.Dispose()
        End If
    End Sub
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        If hasErrors() Then Exit Sub
        saveThis()
    End Sub
    ''' <summary>
    ''' Writes the configuration to an XML file named by the serial under tmpPath, then stores it
    ''' with customer, unit, BOM, glass and image data. This runs only for a positive serial with
    ''' maintenance allowed; otherwise, unless MyOrder(2) is 1, only glass and image are saved.
    ''' </summary>
    Private Sub saveThis(Optional silent As Boolean = False)
        Dim tmpFile As String = tmpPath & SerialNum.ToString & ".xml"
        If SerialNum > 0 And OK_toMaintain Then
            If silent OrElse MsgBox("Save Changes", MsgBoxStyle.YesNo, "Caribbean Series") = MsgBoxResult.Yes Then
                If InStr(txtHelp.Text, "ERRORS") Then Exit Sub
                If unitBOM Is Nothing Then Exit Sub
                ' The stored status is reread first; if it differs, the save stops and the help
                ' box reports the new status, who set it and when, which also makes hasErrors
                ' block later actions.
                Dim order() As String = dbConfig(SerialNum)
                If Not order(2) Is Nothing Then
                    If Not MyOrder(2) = order(2) Then
                        Dim newStatus As String = Status_toString(order(2), order(68))
                        Dim msg0 As String = String.Format("! Status changed to {0} by {1} at {2}", newStatus, order(9), order(10))
                        txtHelp.Text = String.Format("ERRORS{0}{1}", vbCrLf, msg0)
                        Exit Sub
                    End If
                End If
                CaribbeanConfigSave(tmpFile)
                ' A "new" tag inserts and activates the record once; clearing the tag makes later
                ' saves updates.
                If ssSerial.Tag = "new" Then
                    dbConfigInsert(SerialNum, tmpFile, "Caribbean Series", "")
                    dbConfigActive(SerialNum)
                    ssSerial.Tag = ""
                Else
                    dbConfigUpdate(SerialNum, tmpFile)
                End If
                dbConfigUpdateCustomer(SerialNum, tLoc.Text, tCust1.Text, tPO.Text, tBuilder.Text)
                updateUnitDetails()
                SaveBOM(SerialNum, "Caribbean")
                SaveGlass(SerialNum, True)
                PB1.Image = Camera.Bmp
                SaveImage(SerialNum, PB1.Image)
                ' MyOrder is refreshed so the next status comparison uses the row just saved.
                MyOrder = dbConfig(SerialNum)
            End If
        ElseIf Not MyOrder(2) = 1 Then
            SaveGlass(SerialNum, OK_toMaintain)
            PB1.Image = Camera.Bmp
            SaveImage(SerialNum, PB1.Image)
        End If
    End Sub
End Class
