' Event handlers for the Atlantic shower door configuration form: checkboxes and dropdowns rebuild
' the panels and redraw, stock door sizes fill the door width and height fields, and handle
' choices set hole spacing and offsets. Most changes end in setPanels and/or Display, so the
' screen is rebuilt from the control values after every edit. Side panels live in the shared
' LeftPanel and RightPanel arrays; the add-panel dialog fills them, and height and glass changes
' are pushed into them. Menu handlers save, import, reset, copy to a new serial or submit an
' order, and most refuse to go on while the help box reports an ERROR.
Imports QE_Creator.mAtlantic.AtlDoorOpts
Imports QE_Creator.m3dPanel
Imports QE_Creator.mDataSQL
Imports QE_Creator.mGlobal
Imports QE_Creator.mAtlanticGlassCalc

Partial Public Class frmAtlantic
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by four checkboxes; only the NORREVO box is stored in a flag before the panels are
    ''' rebuilt.
    ''' </summary>
    Private Sub CheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles ckFabDoor.CheckedChanged, ckNORREVO.CheckedChanged, ckButtGlaze.CheckedChanged, ckHandleLeft.CheckedChanged
        ' Only ckNORREVO changes optNORREVO. Other checkboxes just rebuild the panels and refresh.
        If sender.name = "ckNORREVO" Then optNORREVO = sender.checked
        setPanels()
        Display()
    End Sub

    Private Sub DropDown_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTop.SelectedIndexChanged, cmbDoor.SelectedIndexChanged,
        cmbDrStrike.SelectedIndexChanged, cmbCurb.SelectedIndexChanged, cmbBaseL.SelectedIndexChanged, cmbBaseR.SelectedIndexChanged,
        cmbHole.SelectedIndexChanged, cmbAWL.SelectedIndexChanged, cmbAWR.SelectedIndexChanged
        ' The Tag copy of the top text is refreshed whichever dropdown raised the event.
        cmbTop.Tag = cmbTop.Text
        ' For the Village line, the top choice forces one of two fixed door heights before the
        ' panels are rebuilt, so setPanels sees the new height.
        If theVill And sender.name = "cmbTop" Then
            If cmbTop.SelectedIndex = 0 Then txtDH.Text = "76"
            If cmbTop.SelectedIndex = 1 Then txtDH.Text = "74.375"
        End If
        setPanels()
        Display()
        ' The handle preset is applied after the first Display, and changing cmbHandle raises its
        ' own handler, which resets spacing and recentres. The handle centre and a second Display
        ' then follow here.
        If sender.name = "cmbDoor" Then
            If cmbDoor.SelectedIndex = 2 Then cmbHandle.SelectedIndex = 6
            If cmbDoor.SelectedIndex = 3 Then cmbHandle.SelectedIndex = 6 'HO3
            If cmbDoor.SelectedIndex = 0 Then cmbHandle.SelectedIndex = -1
            If cmbDoor.SelectedIndex = 1 Then cmbHandle.SelectedIndex = -1
            txtPB.Text = centerHandle()
            Display()
        End If
    End Sub

    Private Sub hardware_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGlass.SelectedIndexChanged, cmbColor.SelectedIndexChanged
        ' Only a glass change is copied into the existing side panels; a colour change just
        ' redraws.
        If sender.name = "cmbGlass" Then resetPanelGlass()
        Display()
    End Sub

    ''' <summary>
    ''' Copies the chosen glass text into every side panel present. RightPanel is walked with
    ''' LeftPanel's bounds, so both arrays are expected to have the same length.
    ''' </summary>
    Private Sub resetPanelGlass()
        Dim p As Integer
        For p = 0 To Microsoft.VisualBasic.UBound(LeftPanel)
            If LeftPanel(p) IsNot Nothing Then LeftPanel(p).pGlColor = cmbGlass.Text
            If RightPanel(p) IsNot Nothing Then RightPanel(p).pGlColor = cmbGlass.Text
        Next p

    End Sub


    Private Sub cmbStock_DropDown(sender As Object, e As EventArgs) Handles cmbStock.DropDown
        ' Offset added to each nominal height, taken from the deduction function at 1 x 1.
        Dim HtAdj As Single = mAtlanticGlassCalc.doorHeightDeduct(1.0, 1.0)
        ' The list is rebuilt on every open. It stays empty unless glass is Clear, txtTB is 0 and
        ' txtPS is 6.
        cmbStock.Items.Clear()
        If optGLColor = "Clear" AndAlso txtTB.Text = 0 AndAlso txtPS.Text = 6 Then
            If AtlDoorOpt = AtlDoorOpts.Framed Or AtlDoorOpt = AtlDoorOpts.FramedCP Then
                If theVill Then
                    cmbStock.Items.Add("29 x " & mShowerUnit.Frac(71.0! + HtAdj)) 'Village hd
                Else
                    cmbStock.Items.Add("30 x " & mShowerUnit.Frac(62.0! + HtAdj)) 'standard
                    cmbStock.Items.Add("30 x " & mShowerUnit.Frac(65.0! + HtAdj)) 'standard
                    cmbStock.Items.Add("30 x " & mShowerUnit.Frac(66.0! + HtAdj)) 'standard
                    ' Branches "03" and "04" get one extra height in both framed and
                    ' semi-frameless lists.
                    If branch = "03" Or branch = "04" Then 'ct or il
                        cmbStock.Items.Add("30 x " & mShowerUnit.Frac(67.0! + HtAdj))
                    End If
                    cmbStock.Items.Add("30 x " & mShowerUnit.Frac(71.0! + HtAdj)) 'Village hd
                    cmbStock.Items.Add("30 x " & mShowerUnit.Frac(75.0! + HtAdj)) 'Madera hd
                End If
            ElseIf AtlDoorOpt = AtlDoorOpts.SemiFL Or AtlDoorOpt = AtlDoorOpts.SemiFLCP Then
                cmbStock.Items.Add("30 x " & mShowerUnit.Frac(63.75 + HtAdj)) 'standard
                cmbStock.Items.Add("30 x " & mShowerUnit.Frac(66.75 + HtAdj)) 'standard
                cmbStock.Items.Add("30 x " & mShowerUnit.Frac(67.75 + HtAdj))
                If branch = "03" Or branch = "04" Then 'ct or il
                    cmbStock.Items.Add("30 x " & mShowerUnit.Frac(68.75 + HtAdj))
                End If
                cmbStock.Items.Add("30 x " & mShowerUnit.Frac(72.75 + HtAdj)) 'Village hd
                cmbStock.Items.Add("30 x " & mShowerUnit.Frac(76.75 + HtAdj)) 'Madera hd
                ' Only the SemiFLCP option also offers 34-wide sizes, at three of the heights.
                If AtlDoorOpt = AtlDoorOpts.SemiFLCP Then
                    cmbStock.Items.Add("34 x " & mShowerUnit.Frac(67.75 + HtAdj))
                    cmbStock.Items.Add("34 x " & mShowerUnit.Frac(68.75 + HtAdj))
                    cmbStock.Items.Add("34 x " & mShowerUnit.Frac(72.75 + HtAdj))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes the text before the "x" in the selected item. For "30 x 62" InStr finds the x at
    ''' position 4, so the first 3 characters, "30 ", are trimmed and passed to Decm.
    ''' </summary>
    Private Function readWidth() As String
        Dim i As Integer = InStr(cmbStock.SelectedItem, "x") - 1
        Return Decm(_Left(cmbStock.SelectedItem, i).Trim)
    End Function

    ''' <summary>
    ''' Takes the text from two characters after the "x". For "30 x 62" that is position 6, after a
    ''' Mid from 5 and a trim, giving "62" for Decm.
    ''' </summary>
    Private Function readHeight() As String
        Dim i As Integer = InStr(cmbStock.SelectedItem, "x") + 1
        Return Decm(Mid(cmbStock.SelectedItem, i).Trim)
    End Function

    Private Sub cmbStock_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStock.SelectedIndexChanged
        If cmbStock.SelectedIndex >= 0 Then
            Dim totW As String = readWidth()
            Dim totH As String = readHeight()
            txtDW.Text = totW
            txtDH.Text = totH
            ' Side panels are grown or shrunk by the change from the last recorded height, e.g. 62
            ' to 65 adds 3 to each panel height. AdjustPanelHeights then records the new height.
            AdjustPanelHeights(CSng(dbl(txtDH.Text) - oldHeight))
        End If
        txtPB.Text = centerHandle()
        ' Clearing the selection lets the same size be picked again. It raises this handler once
        ' more with index -1, which skips the size read but recentres and redraws again.
        cmbStock.SelectedIndex = -1
        Display()
    End Sub

    ''' <summary>
    ''' Handle centre: half the door height after deduction, rounded by RoundUp16, less half the
    ''' txtPS spacing. Heights over 79.5625 use that cap instead, e.g. a deducted height of 90 is
    ''' halved from 79.5625. A zero or negative height returns 0.
    ''' </summary>
    Function centerHandle() As Double
        Dim hh, pb As Double
        hh = txtDH.Text - mAtlanticGlassCalc.doorHeightDeduct(txtDH.Text, txtDH.Text)
        If hh > 79.5625 Then 'special case heavy hd
            pb = (RoundUp16(79.5625 / 2) - txtPS.Text / 2)
        ElseIf hh > 0 Then
            pb = (RoundUp16(hh / 2) - txtPS.Text / 2)
        End If
        Return pb
    End Function

    Private Sub cmbHandle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHandle.SelectedIndexChanged
        ' Every handle starts with txtPE 3, and txtPS and txtTB locked. Only some cases unlock
        ' them for manual entry.
        txtPE.Text = 3 'default
        txtPS.Enabled = False
        txtTB.Enabled = False
        ' Indexes 0-5 set spacing 8 and 6-11 set spacing 6. These index groups rely on the item
        ' order in cmbHandle.
        Select Case cmbHandle.SelectedIndex
            Case 0, 1, 2, 3, 4, 5
                txtPS.Text = 8
                txtTB.Text = 0
            Case 6, 7, 8, 9, 10, 11
                txtPS.Text = 6
                txtTB.Text = 0
            Case 12 'Contractor
                txtPS.Text = 8
                txtTB.Text = 20
            Case 13 'Wrap
                txtPS.Text = 0
                txtTB.Text = 24
                txtPE.Text = 2
            Case 14 ' Pull Bar
                txtPS.Text = 24
                txtTB.Text = 0
            Case 15 'No special
                txtPS.Text = 0
                txtTB.Text = 0
            Case 16 'Plumbing
                txtPS.Text = 6
                txtTB.Text = 0
                txtPS.Enabled = True
            Case 17 'Flush wrap
                txtPS.Text = 0
                txtTB.Text = 24
                txtTB.Enabled = True
            Case 18 'Flush pb
                txtPS.Text = 8
                txtTB.Text = 20
                txtPS.Enabled = True
                txtTB.Enabled = True
        End Select

        ' The centre is recomputed after the spacing changes, since centerHandle subtracts half of
        ' txtPS.
        txtPB.Text = centerHandle()
        cmbHole.Text = "7/16"
        Display()

    End Sub

    Private Sub txtTotal_DoubleClick(sender As Object, e As EventArgs) Handles txtTotal.DoubleClick
        ' Double-clicking the total replaces it with a value computed from the door width.
        txtTotal.Text = LevelOpening(txtDW.Text)
        Display()
    End Sub

    ''' <summary>
    ''' Applies a height change to all three height fields of every side panel. oldHeight is updated
    ''' even when the difference is zero, so the next stock pick measures from the current height.
    ''' </summary>
    Private Sub AdjustPanelHeights(ByVal htDif As Single)
        If htDif <> 0 Then
            Dim p As Integer
            For p = 0 To Microsoft.VisualBasic.UBound(LeftPanel)
                If LeftPanel(p) IsNot Nothing Then
                    LeftPanel(p).pHeight += htDif
                    LeftPanel(p).pHeight2 += htDif
                    LeftPanel(p).uHeight += htDif
                End If
                If RightPanel(p) IsNot Nothing Then
                    RightPanel(p).pHeight += htDif
                    RightPanel(p).pHeight2 += htDif
                    RightPanel(p).uHeight += htDif
                End If
            Next p
        End If
        oldHeight = txtDH.Text
    End Sub

    Private Sub btnAddLeftPanel_Click(sender As Object, e As EventArgs) Handles btnAddLeftPanel.Click
        Dim p As Integer
        ' Fills the first empty slot. The limit message appears only when the scan reaches the
        ' last slot and finds it taken, i.e. all slots are full.
        For p = 0 To Microsoft.VisualBasic.UBound(LeftPanel)
            If p = Microsoft.VisualBasic.UBound(LeftPanel) And LeftPanel(p) IsNot Nothing Then
                MsgBox(LeftPanel.Length & " panels to one side of the door allowed", MsgBoxStyle.Critical, "Max Panels")
                Exit For
            End If
            If LeftPanel(p) Is Nothing Then
                ' The dialog gets the current door, total, level and glass values. The unit height
                ' is taken from the door height field.
                frmAtlAddPanel.thisIndex = p
                frmAtlAddPanel.thisLocation = iLoc.iLeft
                frmAtlAddPanel.thisTotal = txtTotal.Text
                frmAtlAddPanel.thisDoorW = txtDW.Text
                frmAtlAddPanel.thisDoorH = txtDH.Text
                frmAtlAddPanel.thisUnitH = txtDH.Text
                frmAtlAddPanel.thisLevB = lblLev.Text
                frmAtlAddPanel.thisGlass = cmbGlass.SelectedItem
                frmAtlAddPanel.ShowDialog()
                ' Whatever the dialog leaves in thisPanel goes into the slot, before the dialog is
                ' disposed.
                LeftPanel(p) = frmAtlAddPanel.thisPanel
                frmAtlAddPanel.Dispose()
                Exit For
            End If
        Next p
        ' The 3D view is rebuilt whether or not a panel was added.
        my3d()
        Display()
    End Sub

    Private Sub btnAddRightPanel_Click(sender As Object, e As EventArgs) Handles btnAddRightPanel.Click
        Dim p As Integer
        ' Same slot search and dialog handoff as the left side, but with iRight and the RightPanel
        ' array.
        For p = 0 To Microsoft.VisualBasic.UBound(RightPanel)
            If p = Microsoft.VisualBasic.UBound(RightPanel) And RightPanel(p) IsNot Nothing Then
                MsgBox(RightPanel.Length & " panels to one side of the door allowed", MsgBoxStyle.Critical, "Max Panels")
                Exit For
            End If
            If RightPanel(p) Is Nothing Then
                frmAtlAddPanel.thisIndex = p
                frmAtlAddPanel.thisLocation = iLoc.iRight
                frmAtlAddPanel.thisTotal = txtTotal.Text
                frmAtlAddPanel.thisDoorW = txtDW.Text
                frmAtlAddPanel.thisDoorH = txtDH.Text
                frmAtlAddPanel.thisUnitH = txtDH.Text
                frmAtlAddPanel.thisLevB = lblLev.Text
                frmAtlAddPanel.thisGlass = cmbGlass.SelectedItem
                frmAtlAddPanel.ShowDialog()
                RightPanel(p) = frmAtlAddPanel.thisPanel
                frmAtlAddPanel.Dispose()
                Exit For
            End If

        Next p
        my3d()
        Display()
    End Sub


    Private Sub mnuConvertDirect_Click(sender As Object, e As EventArgs) Handles mnuToDirect.Click
        saveAsDirectGlass()
    End Sub

    Private Sub mnuExport_Click(sender As Object, e As EventArgs) Handles mnuExport.Click
        ' Export is blocked while the help box lists errors; import has no such check.
        If hasErrors() Then Exit Sub
        saveAtlantic()
    End Sub

    Private Sub mnuImport_Click(sender As Object, e As EventArgs) Handles mnuImport.Click
        openAtlantic()
    End Sub

    Private Sub mnuReset_Click(sender As Object, e As EventArgs) Handles mnuReset.Click
        ' The reset clears the configuration, and defaults are loaded before the redraw.
        AtlanticReset()
        loadDefaults()
        Display()
    End Sub


    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        Me.Close()
        Me.Dispose()
    End Sub


    Private Sub mnuSettings_Click(sender As Object, e As EventArgs) Handles mnuSettings.Click
        frmSettings.ShowDialog()
        frmSettings.Dispose()
        Display()
    End Sub

    Private Sub mnuOptions_Click(sender As Object, e As EventArgs) Handles mnuOptions.Click
        frmAtlanticOptions.ShowDialog()
        frmAtlanticOptions.Dispose()
        Display()
    End Sub

    Private Sub mnuAttach_Click(sender As Object, e As EventArgs) Handles mnuAttach.Click
        ' The configuration is saved first, and the dialog gets the current maintain permission.
        ' The menu caption is then refreshed with the attachment count.
        saveThis(True)
        frmAttach.OK_toMaintain = OK_toMaintain
        frmAttach.ShowDialog()
        frmAttach.Dispose()
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
    End Sub


    Private Sub mnuViewGlass_Click(sender As Object, e As EventArgs) Handles mnuViewGlass.Click
        ' And evaluates both sides, so the error box still shows for a programmer, who then
        ' continues. Parts are recalculated before the glass view opens.
        If hasErrors() And Not Programmer() Then Exit Sub
        CalculateAtlanticParts()
        frmGlassView.ShowDialog()
        frmGlassView.Dispose()
        Display()
    End Sub

    Private Sub mnuViewBom_Click(sender As Object, e As EventArgs) Handles mnuViewBom.Click
        If hasErrors() And Not Programmer() Then Exit Sub
        CalculateAtlanticParts()
        frmBomView.ShowDialog()
        frmBomView.Dispose()
        Display()
    End Sub

    Private Sub mnuSubmit_Click(sender As Object, e As EventArgs) Handles mnuSubmit.Click
        ' The configuration is saved before the error check, so a submission blocked by errors
        ' still saves.
        saveThis(True)
        If hasErrors() Then Exit Sub
        If tPO.Text.Trim = "" OrElse tBuilder.Text.Trim = "" Then
            MsgBox("PO and Builder information required", MsgBoxStyle.Critical)
        Else
            updateUnitDetails()
            frmSalesOrder.thisPO = tPO.Text
            frmSalesOrder.thisBuilder = tBuilder.Text
            ' Price comes from the BOM, but when MyOrder(2) is 10 the value in MyOrder(21) is used
            ' instead.
            frmSalesOrder.leadTimes = heavy + fab
            frmSalesOrder.thisPrice = unitBOM.BomNetPrice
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
            ' An in-house user who created the order reloads the order record, then saves BOM,
            ' glass and the current 3D image. A quote PDF is attached if none is yet. Editing is
            ' then locked.
            If inhouse And frmSalesOrder.createdThis Then
                MyOrder = dbConfig(SerialNum)
                Display()
                SaveBOM(SerialNum, "Atlantic")
                SaveGlass(SerialNum, -1)
                PB1.Image = Camera.Bmp
                SaveImage(SerialNum, PB1.Image)
                If Not quoteAttached(SerialNum) Then saveQuotePdf(False)
                OK_toMaintain = False
            Else
                ' Otherwise a created order sets status 2 and locks editing. Without one, editing
                ' is locked for status 9, or for status 8 when the user is a CSR.
                If frmSalesOrder.createdThis Then
                    MyOrder(2) = 2
                    OK_toMaintain = False
                Else
                    If MyOrder(2) = 8 And RoleIsCSR() Then
                        OK_toMaintain = False
                    ElseIf MyOrder(2) = 9 Then
                        OK_toMaintain = False
                    End If
                End If
            End If
            ' PO and builder are read back from the sales order dialog before it is disposed,
            ' keeping edits made there.
            tPO.Text = frmSalesOrder.tPO.Text
            tBuilder.Text = frmSalesOrder.tBuilder.Text
            frmSalesOrder.Dispose()
            mnuSubmit.Enabled = (StatusOK_toSubmit())
            setForm_OK_toMaintain()
            Display()
        End If

    End Sub

    Private Sub mnuDefaults_Click(sender As Object, e As EventArgs) Handles mnuDefaults.Click

    End Sub

    Private Sub tCust1_TextChanged(sender As Object, e As EventArgs) Handles tCust1.TextChanged
        ' The customer name follows every change of the customer number.
        tCust2.Text = dbCustomerName(tCust1.Text)

    End Sub

    ''' <summary>
    ''' Only a configuration with no errors, after a Yes, is copied. The old serial is marked
    ''' inactive, attachments are copied to the next serial, and the form state is reset around the
    ''' new order.
    ''' </summary>
    Private Sub createNew()
        If Not hasErrors() Then
            Dim message As String
            message = "Are you sure you want to create a new configuraton like this one ?"
            If MsgBox(message, MsgBoxStyle.YesNo, "Create New") = MsgBoxResult.No Then Exit Sub
        Else
            Exit Sub
        End If
        dbConfigInactive(SerialNum)
        Dim NewSerial As Long = dbGetNextSerial()
        If dbl(dbAttachCount(SerialNum)) > 0 Then dbCopyAttachments(SerialNum, NewSerial)
        SerialNum = NewSerial

        ssSerial.Tag = "new"
        OK_toMaintain = True
        modifiedDescription = ""
        MyOrder = newOrder(SerialNum)
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
        mnuSubmit.Enabled = (StatusOK_toSubmit())
        setForm_OK_toMaintain()
        btnProject.Visible = False
        ssSerial.Text = SerialNum
        ' The PO is kept only for in-house users. The builder is refilled from the project name.
        If Not inhouse Then tPO.Text = ""
        tBuilder.Text = projectName()
        Display()
    End Sub

    ''' <summary>
    ''' Returns the project's third entry, or an empty string if reading it throws.
    ''' </summary>
    Private Function projectName() As String
        Dim thisProj As String
        Try
            thisProj = Project(2)
        Catch ex As Exception
            thisProj = ""
        End Try
        Return thisProj
    End Function

    Private Sub mnuSaveAs_Click(sender As Object, e As EventArgs) Handles mnuSaveAs.Click
        createNew()
    End Sub

    Private Sub mnuCustomer_Click(sender As Object, e As EventArgs) Handles mnuCustomer.Click, tCust1.DoubleClick
        ' Customer selection is skipped entirely for the Village line.
        If theVill Then Exit Sub
        selectCustomer()
        Display()

    End Sub

    Private Sub selectCustomer()
        frmCustomer.cust = tCust2.Text
        ' With no location entered, the dialog starts from the user's stored location.
        If tLoc.Text = "" Then
            frmCustomer.cloc = MyUser(5)
        Else
            frmCustomer.cloc = tLoc.Text
        End If
        frmCustomer.ShowDialog()
        frmCustomer.Dispose()
        ' The customer fields are filled from the shared customer array. Any exception is
        ' swallowed, leaving them unchanged.
        Try
            tCust1.Text = customer(0)
            tLoc.Text = customer(3)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Errors are detected only by the text "ERROR" in the help box. InStr gives a non-zero
    ''' position, which counts as True. silent suppresses the message.
    ''' </summary>
    Private Function hasErrors(Optional ByVal silent As Boolean = False) As Boolean
        If InStr(txtHelp.Text, "ERROR") Then
            If Not silent Then MsgBox("Check the help box for identified issues", MsgBoxStyle.Critical, "Correct Errors")
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub btnReviseDate_Click(sender As Object, e As EventArgs) Handles btnReviseDate.Click
        Dim mybuttons As MsgBoxStyle = MsgBoxStyle.YesNoCancel
        Dim yn As MsgBoxResult
        Dim X As String = String.Format("Yes - Change Dates{0}No - Do Nothing{1}Cancel - Cancel Order", vbCrLf, vbCrLf)

        ' Yes opens the date revision, Cancel opens order cancellation, and No does nothing.
        yn = MsgBox(X, mybuttons, "Change or Cancel")
        If yn = MsgBoxResult.Yes Then
            frmReviseDate.ShowDialog()
            frmReviseDate.Dispose()
        ElseIf yn = MsgBoxResult.Cancel Then
            frmCancelAfterOrder.TID = MyOrder(14)
            frmCancelAfterOrder.ShowDialog()
            ' The form closes only if the cancellation dialog reports it completed.
            If frmCancelAfterOrder.complete Then Me.Close()
            frmCancelAfterOrder.Dispose()
        End If

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If hasErrors() Then Exit Sub
        ' saveThis is called with False here, unlike the submit and attachment paths, which pass
        ' True.
        saveThis(False)
    End Sub

End Class
