' Handles the EuroGlide form's stock-size and bar choices, panel additions and menu commands.
' Choosing a stock size or bar style writes dimensions into text boxes, recomputes handle and PEL
' values through centerHandle, then redraws through Display. Menu handlers open a modal form,
' dispose it and redraw, and several are blocked by hasErrors, which looks for "ERROR" in txtHelp.
' saveThis fully writes the XML, database rows, BOM, glass and image only when SerialNum is
' positive and OK_toMaintain is set; otherwise it writes only glass and image. mnuSubmit and
' createNew change SerialNum, MyOrder and OK_toMaintain, and later saves depend on those values.
Partial Public Class frmEuroGlide
    Inherits Form

    ''' <summary>
    ''' Set to txtDH.Text each time AdjustPanelHeights runs, including when the height difference is
    ''' zero.
    ''' </summary>
    Dim oldHeight As String
    ''' <summary>
    ''' When False, saveThis skips the full save and only refreshes glass and image. Submission sets
    ''' it False, createNew sets it True, and its value is handed to frmAttach.
    ''' </summary>
    Public OK_toMaintain As Boolean

    ''' <summary>
    ''' Joined as heavy &amp; fab to form the lead times passed to frmSalesOrder; heavy = "T" also
    ''' sets the order's isThin flag.
    ''' </summary>
    Dim heavy, fab As String
    ''' <summary>
    ''' Only element 2 is read, by projectName, which falls back to "" if the array is Nothing or
    ''' too short.
    ''' </summary>
    Dim Project() As String

    ''' <summary>
    ''' Receives the current 3D camera bitmap just before SaveImage stores it for the serial.
    ''' </summary>
    Friend WithEvents PB1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Each item holds the total, a bar, and "width x height"; the three read functions below cut
    ''' the selected item at the first "|" and the first "x".
    ''' </summary>
    Friend WithEvents cmbStock As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Passes _Left the count of characters before the first "|". For the item "96 | 36 x 80", "|"
    ''' is at position 4, so ptr1 = 3 and the trimmed result is "96".
    ''' </summary>
    Private Function readTotal() As String
        Dim ptr1 As Integer

        'Read the cmbStock to identify total height of opening (door height)
        ptr1 = InStr(cmbStock.SelectedItem, "|") - 1
        Return _Left(cmbStock.SelectedItem, ptr1).Trim
    End Function
    ''' <summary>
    ''' Reads exactly four characters starting just after the "|". For "96 | 36 x 80", ptr1 = 5 and
    ''' Mid gives " 36 ", trimmed to "36". A width wider than those four characters is cut off.
    ''' </summary>
    Private Function readWidth() As String
        Dim ptr1 As Integer
        Dim length As Integer

        'Read the cmbStock to identify length of width of opening (door width)
        ptr1 = InStr(cmbStock.SelectedItem, "|") + 1
        length = 4

        Return Mid(cmbStock.SelectedItem, ptr1, length).Trim
    End Function
    ''' <summary>
    ''' Takes everything after the first "x". For "96 | 36 x 80", "x" is at position 9, so reading
    ''' starts at 10 and " 80" trims to "80". With no "x", InStr returns 0 and the whole item is
    ''' returned.
    ''' </summary>
    Private Function readHeight() As String
        Dim ptr1 As Integer

        'Read the cmbStock to identify height of opening (door height)
        ptr1 = InStr(cmbStock.SelectedItem, "x") + 1
        Return Mid(cmbStock.SelectedItem, ptr1).Trim
    End Function
    ''' <summary>
    ''' The index is reset to -1 at the end, which raises this event again. The guard makes that
    ''' second pass skip the parsing, but it still runs centerHandle and Display.
    ''' </summary>
    Private Sub cmbStock_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStock.SelectedIndexChanged
        Dim height As String
        Dim width As String
        Dim total As String
        Dim cidx As Integer

        If Not cmbStock.SelectedIndex < 0 Then
            total = readTotal()
            width = readWidth()
            height = readHeight()
            txtTotal.Text = total
            txtDW.Text = width
            txtDH.Text = height
            ' Saves the color index before SetDefaultHandle runs and restores it afterwards.
            cidx = cmbColor.SelectedIndex

            SetDefaultHandle()

            cmbColor.SelectedIndex = cidx
        End If

        centerHandle()

        ' Clearing the selection lets the same stock size be picked again later. It also triggers
        ' the nested pass described above.
        cmbStock.SelectedIndex = -1

        Display()
    End Sub
    ''' <summary>
    ''' Handle position is half the unit door height rounded by RoundUp16. Above 79.5625 it is fixed
    ''' at half of 79.5625. For example, a unit height of 70 gives 35. A height of zero or less
    ''' leaves txtPB unchanged, and non-numeric txtDH text makes CDbl throw.
    ''' </summary>
    Public Sub centerHandle()
        Dim unitDoorHeight As Double
        Dim unitCenterHandle As Double

        'Re-Calculate center Handle (unitCenterHandle(1,0))
        unitDoorHeight = CDbl(txtDH.Text) - mEuroGlideGlassCalc.doorHeightDeduct()
        If unitDoorHeight > 79.5625 Then
            txtPB.Text = RoundUp16(39.78125)
        ElseIf unitDoorHeight > 0 Then
            unitCenterHandle = RoundUp16(unitDoorHeight / 2)
            txtPB.Text = unitCenterHandle
        End If

        '   PEL length ================================================================================ START
        If txtPSL.Text = "0" And txtTBL.Text = "0" And cmbHoleL.Text = "0" Then
            txtPEL.Text = 0
        ElseIf dbl(txtTBL.Text) <> 0 Then
            txtPEL.Text = RoundUp16((dbl(txtDW.Text) - dbl(txtTBL.Text)) / 2)
        Else
            ' Without a tie bar, PEL is 3 when txtExtra is positive and 2 otherwise.
            If txtExtra.Text > 0 Then
                txtPEL.Text = 3
            Else
                txtPEL.Text = 2
            End If
        End If


    End Sub


    ''' <summary>
    ''' Every input is first locked and the hole reset to 7/16. Each case then sets PSL and TBL and
    ''' unlocks only what that bar allows: case 6 unlocks TBL and hole, case 8 also unlocks PSL. An
    ''' index with no case, such as -1, keeps the previous PSL and TBL but still locks the inputs.
    ''' </summary>
    Private Sub cmbBarL_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBarL.SelectedIndexChanged
        'Reads cmbBarL and sets known dimensions
        txtPSL.Enabled = False
        txtTBL.Enabled = False
        txtPSL.Enabled = False
        cmbHoleL.Enabled = False
        cmbHoleL.Text = "7/16"
        Select Case cmbBarL.SelectedIndex
            Case 0
                txtPSL.Text = 0
                txtTBL.Text = 18
            Case 1
                txtPSL.Text = 0
                txtTBL.Text = 24
            Case 2
                txtPSL.Text = 0
                txtTBL.Text = 18
            Case 3
                txtPSL.Text = 0
                txtTBL.Text = 24
            Case 4
                txtPSL.Text = 0
                txtTBL.Text = 0
            Case 5
                txtPSL.Text = 0
                txtTBL.Text = 0
            Case 6
                txtPSL.Text = 0
                txtTBL.Text = 18
                txtTBL.Enabled = True
                cmbHoleL.Enabled = True
            Case 7
                txtPSL.Text = 0
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 8
                txtPSL.Text = 8
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
                txtPSL.Enabled = True
            Case 9
                txtPSL.Text = 0
                txtTBL.Text = 0
                cmbHoleL.Text = "1 7/8"
            Case 10
                txtPSL.Text = 8
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 15
                txtPSL.Text = 8
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 11
                txtPSL.Text = 8
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 13
                txtPSL.Text = 8
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 14
                txtPSL.Text = 8
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 12
                txtPSL.Text = 8
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 16
                txtPSL.Text = 6
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 21
                txtPSL.Text = 6
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 17
                txtPSL.Text = 6
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 19
                txtPSL.Text = 6
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 20
                txtPSL.Text = 6
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 18
                txtPSL.Text = 6
                txtTBL.Text = 0
                cmbHoleL.Enabled = True
            Case 22
                txtPSL.Text = 0
                txtTBL.Text = 0
                cmbHoleL.Text = 0
        End Select

        ' Recomputed here so PEL follows the new tie-bar length. For example, case 1 with a door
        ' width of 36 gives (36 - 24) / 2 = 6.
        centerHandle()

        'now, lets put all the pieces together ...
        Display()
    End Sub

    Private Sub txtTotal_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotal.DoubleClick
        ' Double-click restores the total opening from mPacific.LevelOpening, discarding manual
        ' edits.
        txtTotal.Text = mPacific.LevelOpening
        Display()
    End Sub
    ''' <summary>
    ''' Adds htDif to pHeight, pHeight2 and uHeight of each existing panel on both sides. The loop
    ''' runs to LeftPanel's upper bound and indexes RightPanel by the same index.
    ''' </summary>
    Private Sub AdjustPanelHeights(ByVal htDif As Single)
        Dim r As Integer
        If htDif <> 0 Then
            For r = 0 To UBound(mPacific.LeftPanel, 1)
                If mPacific.LeftPanel(r) IsNot Nothing Then
                    mPacific.LeftPanel(r).pHeight += htDif
                    mPacific.LeftPanel(r).pHeight2 += htDif
                    mPacific.LeftPanel(r).uHeight += htDif
                End If
                If mPacific.RightPanel(r) IsNot Nothing Then
                    mPacific.RightPanel(r).pHeight += htDif
                    mPacific.RightPanel(r).pHeight2 += htDif
                    mPacific.RightPanel(r).uHeight += htDif
                End If
            Next
        End If
        oldHeight = txtDH.Text
    End Sub

    Private Sub btnAddLeftPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLeftPanel.Click
        Dim i As Integer
        ' Loops to the first empty slot. Reaching the last index means every earlier slot is
        ' filled, so a filled last slot means the side is full.
        For i = 0 To UBound(LeftPanel)
            If i = UBound(LeftPanel) And LeftPanel(i) IsNot Nothing Then
                MsgBox(LeftPanel.Length & " panels to one side of the door allowed", vbCritical, "Max Panels")
                Exit For
            End If
            If LeftPanel(i) Is Nothing Then
                frmEuroAddPanel.thisIndex = i
                frmEuroAddPanel.thisLocation = m3dPanel.iLoc.iLeft
                frmEuroAddPanel.thisUnitH = txtDH.Text
                frmEuroAddPanel.thisGlass = cmbGlass.SelectedItem
                frmEuroAddPanel.ShowDialog()
                ' thisPanel is read before Dispose; if the dialog returns no panel, the slot stays
                ' Nothing. my3d and Display run whether or not a panel was added.
                mPacific.LeftPanel(i) = frmEuroAddPanel.thisPanel
                frmEuroAddPanel.Dispose()
                Exit For
            End If
        Next
        my3d()
        Display()
    End Sub
    Private Sub btnAddRightPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRightPanel.Click
        Dim i As Integer
        ' Same slot search as the left side, with the panel marked as right-side for the dialog.
        For i = 0 To UBound(RightPanel)
            If i = UBound(RightPanel) And RightPanel(i) IsNot Nothing Then
                MsgBox(RightPanel.Length & " panels to one side of the door allowed", vbCritical, "Max Panels")
                Exit For
            End If
            If RightPanel(i) Is Nothing Then
                frmEuroAddPanel.thisIndex = i
                frmEuroAddPanel.thisLocation = m3dPanel.iLoc.iRight
                frmEuroAddPanel.thisUnitH = txtDH.Text
                frmEuroAddPanel.thisGlass = cmbGlass.SelectedItem
                frmEuroAddPanel.ShowDialog()
                RightPanel(i) = frmEuroAddPanel.thisPanel
                frmEuroAddPanel.Dispose()
                Exit For
            End If
        Next
        my3d()
        Display()
    End Sub
    Private Sub mnuConvertDirect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToDirect.Click
        saveAsDirectGlass()
    End Sub
    Private Sub mnuExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExport.Click
        ' Export is refused while the help box reports errors; import has no such check.
        If hasErrors() Then Exit Sub
        mEuroGlide.saveEuroGlide()
    End Sub
    Private Sub mnuImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImport.Click
        mEuroGlide.openEuroGlide()
    End Sub
    Private Sub mnuReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReset.Click
        ' The reset comes first, then loadDefaults repopulates the form, then Display redraws.
        mEuroGlide.euroGlideReset()
        Call loadDefaults()
        Display()
    End Sub
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub mnuSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSettings.Click
        frmSettings.ShowDialog()
        frmSettings.Dispose()
        Display()
    End Sub
    Private Sub mnuOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions.Click
        frmEuroOptions.ShowDialog()
        frmEuroOptions.Dispose()
        Display()
    End Sub

    Private Sub mnuAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAttach.Click
        ' Saves silently first so the attachment form works with a stored serial. The menu caption
        ' is then refreshed with the new attachment count.
        saveThis(True)
        frmAttach.OK_toMaintain = OK_toMaintain
        frmAttach.ShowDialog()
        frmAttach.Dispose()
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
    End Sub

    Private Sub mnuViewGlass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewGlass.Click
        ' Errors block the view unless Programmer() is true. Parts are recalculated each time so
        ' the view reflects current inputs.
        If hasErrors() And Not Programmer() Then Exit Sub
        mEuroGlidePartsCalc.CalculateEuroGlideParts()
        frmGlassView.ShowDialog()
        frmGlassView.Dispose()
        Display()
    End Sub

    Private Sub mnuViewBom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewBom.Click
        If hasErrors() And Not Programmer() Then Exit Sub
        mEuroGlidePartsCalc.CalculateEuroGlideParts()
        frmBomView.ShowDialog()
        frmBomView.Dispose()
        Display()
    End Sub

    Private Sub mnuSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSubmit.Click
        ' Saves silently before checking errors. Submission then needs a non-blank PO and Builder.
        saveThis(True)
        If hasErrors() Then Exit Sub
        If tPO.Text.Trim = "" OrElse tBuilder.Text.Trim = "" Then
            MsgBox("PO and Builder information required", vbCritical)
            Exit Sub
        End If
        updateUnitDetails()
        frmSalesOrder.thisPO = tPO.Text
        frmSalesOrder.thisBuilder = tBuilder.Text
        frmSalesOrder.leadTimes = heavy & fab

        frmSalesOrder.thisPrice = unitBOM.BomNetPrice
        ' When the order status is 10, the stored price in MyOrder(21) replaces the BOM net price.
        If CDbl(MyOrder(2)) = 10 Then
            frmSalesOrder.thisPrice = MyOrder(21)
        End If
        frmSalesOrder.thisNORREVO = optNORREVO
        frmSalesOrder.thisBOM = unitBOM
        frmSalesOrder.thisCust = customer
        frmSalesOrder.thisOrder = MyOrder
        frmSalesOrder.thisSerial = SerialNum
        frmSalesOrder.restrictItemize = False
        frmSalesOrder.isThin = heavy = "T"
        frmSalesOrder.hasPC = PowderCoat(cmbColor.Text)
        '       submit configuraiton form
        frmSalesOrder.ShowDialog()

        ' An in-house submission reloads the order from the database, then stores BOM, glass,
        ' image and, if none is attached yet, a quote PDF. Other created orders only get status 2
        ' locally. Every branch here locks the form against further edits.
        If inhouse And frmSalesOrder.createdThis Then

            'updated config from DB
            MyOrder = dbConfig(SerialNum)
            Call Display()

            'new order
            SaveBOM(SerialNum, "EuroGlide")
            SaveGlass(SerialNum, True)
            PB1.Image = m3dPanel.Camera.Bmp
            SaveImage(SerialNum, PB1.Image)
            If Not quoteAttached(SerialNum) Then saveQuotePdf(False)

            OK_toMaintain = False
        ElseIf frmSalesOrder.createdThis Then

            MyOrder(2) = 2
            OK_toMaintain = False
        ElseIf CDbl(MyOrder(2)) = 8 And RoleIsCSR() Then

            OK_toMaintain = False
        ElseIf CDbl(MyOrder(2)) = 9 Then
            OK_toMaintain = False
        End If

        ' PO and Builder are copied back from the order form before it is disposed, since they may
        ' have been edited there.
        tPO.Text = frmSalesOrder.tPO.Text
        tBuilder.Text = frmSalesOrder.tBuilder.Text
        frmSalesOrder.Dispose()
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        Display()

    End Sub

    Private Sub mnuDefaults_Click(sender As System.Object, e As System.EventArgs) Handles mnuDefaultView.Click
        frmEuroDefaults.CustomerNumber = tCust1.Text
        frmEuroDefaults.ShowDialog()
        frmEuroDefaults.Dispose()
        Display()
    End Sub

    Private Sub tCust1_TextChanged(sender As Object, e As EventArgs) Handles tCust1.TextChanged
        ' Looks up the customer name on every keystroke.
        tCust2.Text = dbCustomerName(tCust1.Text)
    End Sub

    ''' <summary>
    ''' Proceeds only when there are no errors and the user confirms. Attachments are copied while
    ''' SerialNum still holds the old number, because their count is read from it. Tag "new" makes
    ''' the next saveThis insert a row instead of updating one.
    ''' </summary>
    Private Sub createNew()
        If Not hasErrors() Then
            If MsgBox("Are you sure you want to create a new configuraton like this one ?", vbYesNo, "Create New") = vbNo Then Exit Sub
        Else
            Exit Sub
        End If
        dbConfigInactive(SerialNum)
        Dim nextSerial As Long = dbGetNextSerial
        If dbl(dbAttachCount(SerialNum)) > 0 Then dbCopyAttachments(SerialNum, nextSerial)
        SerialNum = nextSerial
        ssSerial.Tag = "new"
        OK_toMaintain = True
        modifiedDescription = ""
        MyOrder = newOrder(SerialNum)
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        btnProject.Visible = False
        ssSerial.Text = SerialNum
        ' Outside in-house use, the new copy starts with no PO.
        If Not inhouse Then tPO.Text = ""
        tBuilder.Text = projectName()
        Display()
    End Sub
    Private Function projectName() As String

        Try
            projectName = Project(2)
        Catch ex As Exception
            projectName = ""

        End Try
    End Function

    Private Sub mnuSaveAs_Click(sender As System.Object, e As System.EventArgs) Handles btnNew.Click
        createNew()
    End Sub

    Private Sub mnuCustomer_Click(sender As Object, e As EventArgs) Handles mnuCustomer.Click, tCust1.DoubleClick
        selectCustomer()
        Display()
    End Sub


    Private Sub selectCustomer()
        frmCustomer.cust = tCust2.Text
        ' With no location on the form, the user's location MyUser(5) is used as the starting
        ' point.
        If tLoc.Text = "" Then
            frmCustomer.cloc = MyUser(5)
        Else
            frmCustomer.cloc = tLoc.Text
        End If
        frmCustomer.ShowDialog()
        frmCustomer.Dispose()
        ' If no customer was chosen or the array is short, the exception is swallowed and the
        ' boxes keep their values.
        Try
            tCust1.Text = customer(0)
            tLoc.Text = customer(3)
        Catch ex As Exception

        End Try
    End Sub
    Private Function hasErrors(Optional silent As Boolean = False) As Boolean
        ' Any nonzero InStr position counts as an error. This also matches the "ERRORS" text
        ' saveThis writes on a status conflict, so saves and exports stay blocked until txtHelp
        ' changes.
        If InStr(txtHelp.Text, "ERROR") Then
            If Not silent Then MsgBox("Check the help box for identified issues", vbCritical, "Correct Errors")
            Return True
        End If

        Return False
    End Function

    Private Sub btnReviseDate_Click(sender As Object, e As EventArgs) Handles btnReviseDate.Click
        Dim response As Integer
        Dim Message As String
        Message = "Yes - Change Dates" & vbNewLine & "No - Do Nothing" & vbNewLine & "Cancel - Cancel Order"
        ' Yes opens the date revision form. No does nothing. Cancel opens the cancellation form
        ' for order MyOrder(14) and closes this form if the cancellation completed.
        response = MsgBox(Message, MsgBoxStyle.YesNoCancel, "Change or Cancel")
        If response = vbYes Then
            frmReviseDate.ShowDialog()
            frmReviseDate.Dispose()

        ElseIf response = vbCancel Then
            frmCancelAfterOrder.TID = MyOrder(14)
            frmCancelAfterOrder.ShowDialog()
            If frmCancelAfterOrder.complete Then Me.Close()
            frmCancelAfterOrder.Dispose()

        End If


    End Sub


    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If hasErrors() Then Exit Sub
        ' Non-silent, so the user is asked to confirm.
        saveThis(False)
    End Sub
    ''' <summary>
    ''' Writes XML to tmpPath named after the serial, for example 1234.xml for serial 1234.
    ''' </summary>
    Private Sub saveThis(Optional silent As Boolean = False)
        Dim fileName As String = tmpPath & SerialNum.ToString & ".xml"

        If SerialNum > 0 And OK_toMaintain Then
            If silent OrElse MsgBox("Save Changes", vbYesNo, "EuroGlide") = vbYes Then
                If InStr(txtHelp.Text, "ERRORS") Then Exit Sub
                If unitBOM Is Nothing Then Exit Sub

                ' Rereads the stored order. If its status differs from the in-memory status, the
                ' save stops and txtHelp reports the new status, who changed it and when, so a
                ' status changed elsewhere is not overwritten.
                Dim existing As String() = dbConfig(SerialNum)
                If existing(2) IsNot Nothing Then
                    If MyOrder(2) <> existing(2) Then
                        Dim status As String = Status_toString(CInt(existing(2)), existing(68))
                        Dim message As String = String.Format("! Status changed to {0} by {1} at {2}", status, existing(9), existing(10))
                        txtHelp.Text = String.Format("ERRORS{0}{1}", vbNewLine, message)
                        Exit Sub
                    End If
                End If

                Call mEuroGlide.EuroGlideConfigSave(fileName)


                ' A new serial is inserted and made active once, and the tag is then cleared so
                ' later saves update the row.
                If ssSerial.Tag = "new" Then
                    dbConfigInsert(SerialNum, fileName, "EuroGlide", "")
                    dbConfigActive(SerialNum)
                    ssSerial.Tag = ""
                Else
                    dbConfigUpdate(SerialNum, fileName)
                End If
                dbConfigUpdateCustomer(SerialNum, _
                                       tLoc.Text, _
                                       tCust1.Text, _
                                       tPO.Text, _
                                       tBuilder.Text)
                updateUnitDetails()
                SaveBOM(SerialNum, "EuroGlide")
                SaveGlass(SerialNum, True)
                PB1.Image = m3dPanel.Camera.Bmp
                SaveImage(SerialNum, PB1.Image)

                ' Reloads the order so the next status comparison uses the stored values.
                MyOrder = dbConfig(SerialNum)

            End If
        Else
            ' Read-only or unsaved configurations still refresh glass and image, except when the
            ' status is 1.
            If Not MyOrder(2) = 1 Then
                SaveGlass(SerialNum, OK_toMaintain)
                PB1.Image = m3dPanel.Camera.Bmp
                SaveImage(SerialNum, PB1.Image)
            End If
        End If


    End Sub


End Class
