' Handles the commands of the Pacific configuration form: handle choices that preset the handle
' offset boxes, double-clicks that copy heights between boxes, add-panel buttons that fill the
' LeftPanel and RightPanel slot arrays through a dialog, modal menu dialogs, and saving and
' submitting the configuration. The handlers share form state, chiefly SerialNum, MyOrder,
' OK_toMaintain, unitBOM and the panel arrays. Most handlers end with Display so the form reflects
' the change. Dialogs follow a ShowDialog, read results, Dispose order, so each later use gets a
' fresh default instance. Saving writes an XML file under tmpPath and then records it in the
' database by serial number.
Imports System.Data.SqlClient
Imports System.Deployment.Application

Partial Public Class frmPacific
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' heavy and fab are joined into the sales order's lead-time string in mnuSubmit_Click, and
    ''' heavy = "T" marks the order as thin there; this file never assigns either one.
    ''' </summary>
    Private heavy As String
    Private fab As String
    ''' <summary>
    ''' Only element 2 is read here, by projectName; if the array is Nothing or too short, that read
    ''' throws and the name falls back to "".
    ''' </summary>
    Private Project As String()

    Friend WithEvents txtHelp As System.Windows.Forms.TextBox
    Friend WithEvents cmbColor As System.Windows.Forms.ComboBox
    Friend WithEvents btnProject As System.Windows.Forms.Button
    Friend WithEvents ckTwoPoints As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Besides showing the serial number, its Tag holds "new" from createNew until the first save,
    ''' so saveThis inserts a new row instead of updating one.
    ''' </summary>
    Friend WithEvents ssSerial As System.Windows.Forms.ToolStripStatusLabel

    Private Sub cmbHandle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHandle.SelectedIndexChanged
        'different handle options came with different panel requirements.
        'but these values can be varied by the user after making 
        If optHandlePosition = HandlePositions.System Then txtPE.Text = 3
        ' Both offset boxes are locked first, and only the custom cases 16 to 18 unlock the box or
        ' boxes the user may then edit; Enabled = 1 converts to True.
        txtPS.Enabled = False
        txtTB.Enabled = False
        ' Each index writes a fixed PS/TB pair. Any index outside 0 to 18, including -1 when
        ' nothing is selected, matches no case and keeps the previous values.
        Select Case cmbHandle.SelectedIndex
            Case 0 'see through 8,0
                txtPS.Text = 8 : txtTB.Text = 0
            Case 1 '8x0 screen
                txtPS.Text = 8 : txtTB.Text = 0
            Case 2 'traditional - wood 8,0
                txtPS.Text = 8 : txtTB.Text = 0
            Case 3 'Euro - back locking - mortise 8,0
                txtPS.Text = 8 : txtTB.Text = 0
            Case 4 '2-piece center handle 8x0 translucent
                txtPS.Text = 8 : txtTB.Text = 0
            Case 5 '2-piece center handle 8x20 translucent
                txtPS.Text = 8 : txtTB.Text = 0
            Case 6 'Lahr Cavity Slider 6,0
                txtPS.Text = 6 : txtTB.Text = 0
            Case 7 'Tahoe Cavity slider mortise 6,0
                txtPS.Text = 6 : txtTB.Text = 0
            Case 8 'Presidio Breakline 6,0
                txtPS.Text = 6 : txtTB.Text = 0
            Case 9 'Santa Fe Breakline 6,0
                txtPS.Text = 6 : txtTB.Text = 0
            Case 10 'Tahoe hipoint cavity slider 6,0
                txtPS.Text = 6 : txtTB.Text = 0
            Case 11 'Lahr hipoint cavity slider 6,0
                txtPS.Text = 6 : txtTB.Text = 0
            Case 12 'D14 f-left side 8x20
                txtPS.Text = 8 : txtTB.Text = 20
            Case 13 'D14 f-left top translucent 0x24,2
                txtPS.Text = 0 : txtTB.Text = 24 : txtPE.Text = 2
            Case 14 'D14 4440/4442 but at bottom over 6 or 7 inch rail
                txtPS.Text = 24 : txtTB.Text = 0
            Case 15 'glasstop pull
                txtPS.Text = 0 : txtTB.Text = 0
            Case 16 'x Height
                txtPS.Text = 8 : txtTB.Text = 0 : txtPS.Enabled = 1
            Case 17 'x Top - using dif. pull
                txtPS.Text = 0 : txtTB.Text = 24 : txtTB.Enabled = 1
            Case 18 'x Height and Top
                txtPS.Text = 8 : txtTB.Text = 20 : txtPS.Enabled = 1 : txtTB.Enabled = 1
        End Select

        ' Only in System mode are the handle position and hole forced; in other modes the user's
        ' values stay as they are.
        If optHandlePosition = HandlePositions.System Then txtPB.Text = centerHandle()        'force handle to center
        If optHandlePosition = HandlePositions.System Then cmbHole.Text = "7/16"        '9 latch from hole
        Display()
    End Sub

    Private Sub txtTotal_DoubleClick(sender As Object, e As EventArgs) Handles txtTotal.DoubleClick
        ' Changes the unit height to opening height that's on the label
        'if passed LEVEL this is the official opening - T30
        txtTotal.Text = LevelOpening()
        ' The level opening value replaces the total, and Display recalculates from it.
        Display()
    End Sub

    Private Sub txtUH_DoubleClick(sender As Object, e As EventArgs) Handles txtUH.DoubleClick
        ' Changed the Door Height based on passed unit height
        'these label locations state unit height, door height to the 16th
        'if passed Plumb, this is OPENING -1/4, DOOR Equal opening - T43
        txtUH.Text = txtDH.Text
        ' sender is txtUH, which now holds the door height, so the difference is new unit height
        ' minus oldHeight; for example, oldHeight 80 and door height 81.5 give 1.5, which is added
        ' to every side panel.
        Dim htDif As Single = dbl(sender.text) - dbl(oldHeight)
        AdjustPanelHeights(htDif)
        Display()
    End Sub
    Private Sub txtH_DoubleClick(sender As Object, e As EventArgs) Handles txtDH.DoubleClick
        'changes the overall height of door by changing how much the jamb is set into the floor channel
        'if passed PLUMB, this is A23 OPENING -1/4,  DOOR Equal opening
        txtDH.Text = txtUH.Text
        Display()
    End Sub

    ''' <summary>
    ''' Moves every existing side panel by the same height change so the panels follow the unit
    ''' height. A zero change skips the loop, but oldHeight is still updated so the next change is
    ''' measured from the current height.
    ''' </summary>
    Private Sub AdjustPanelHeights(ByVal htDif As Single)
        If htDif <> 0 Then
            ' UBound(LeftPanel) also indexes RightPanel, so the loop relies on RightPanel having
            ' at least as many slots as LeftPanel.
            For x = 0 To UBound(LeftPanel)
                If LeftPanel(x) IsNot Nothing Then
                    LeftPanel(x).pHeight += htDif
                    LeftPanel(x).pHeight2 += htDif
                    LeftPanel(x).uHeight += htDif
                End If
                If RightPanel(x) IsNot Nothing Then
                    RightPanel(x).pHeight += htDif
                    RightPanel(x).pHeight2 += htDif
                    RightPanel(x).uHeight += htDif
                End If
            Next
        End If

        ' Records the height from which the next double-click difference is measured.
        oldHeight = txtUH.Text
    End Sub

    Private Sub btnAddLeftPanel_Click(sender As Object, e As EventArgs) Handles btnAddLeftPanel.Click
        ' The new panel goes into the first empty slot. Because an earlier empty slot exits the
        ' loop, the limit message shows only when every slot is filled; with three filled slots it
        ' reads "3 panels to one side of the door allowed".
        For x = 0 To UBound(LeftPanel)
            If x = UBound(LeftPanel) And LeftPanel(x) IsNot Nothing Then
                MsgBox(LeftPanel.Length & " panels to one side of the door allowed", MsgBoxStyle.Critical, "Max Panels")
                Exit For
            End If
            If LeftPanel(x) Is Nothing Then
                ' The dialog gets its context through properties before ShowDialog: slot index,
                ' side, glass thickness, sizes and level labels.
                frmAddPanel.thisIndex = x
                frmAddPanel.thisLocation = iLoc.iLeft
                frmAddPanel.thisThick = readCmbOptionGL(iLoc.iLeft)
                frmAddPanel.thisTotal = txtTotal.Text
                frmAddPanel.thisDoorW = txtDW.Text
                frmAddPanel.thisDoorH = txtDH.Text
                frmAddPanel.thisUnitH = txtUH.Text
                frmAddPanel.thisLevB = lblLev.Text
                frmAddPanel.thisLevT = lblLevT.Text
                frmAddPanel.ShowDialog()
                ' The slot takes whatever thisPanel the dialog holds. The follow-up below runs
                ' only when the dialog saved a panel that was new rather than edited.
                LeftPanel(x) = frmAddPanel.thisPanel
                If Not frmAddPanel.editMode And frmAddPanel.saved Then
                    ' A left wall with a special outage is reset to Plumb with a zero plumb
                    ' distance once a panel is added.
                    If hasSpecialOutage(lblLW.Text) Then
                        lblLW.Text = "Plumb" : lblPlumbDistL.Text = 0
                    End If
                    ' Steps back to the slot before the new panel and marks that panel's left-edge
                    ' hardware for deletion. When the new panel is in slot 0 there is no earlier
                    ' panel, so nothing is marked.
                    x -= 1
                    If x > -1 Then
                        If LeftPanel(x) IsNot Nothing Then
                            With LeftPanel(x)
                                For y = 0 To .mHardware.Length - 1
                                    If .mHardware(y).mHardwareLocation = PanelEdges.LeftEdge Then
                                        .mHardware(y).mHardwareType = pnlHardwareTypes.delete
                                    End If
                                Next

                            End With
                        End If
                    End If
                End If
                ' Disposing after the results have been read makes the next click create a fresh
                ' dialog instance.
                frmAddPanel.Dispose()
                Exit For
            End If
        Next

        ' The 3D view and Display are refreshed on every path, including the limit message and an
        ' unsaved dialog.
        my3d()
        Display()
    End Sub

    ''' <summary>
    ''' Mirrors btnAddLeftPanel_Click for the right side, using RightPanel, lblRW and right-edge
    ''' hardware.
    ''' </summary>
    Private Sub btnAddRightPanel_Click(sender As Object, e As EventArgs) Handles btnAddRightPanel.Click
        For x = 0 To UBound(RightPanel)
            If x = UBound(RightPanel) And RightPanel(x) IsNot Nothing Then
                MsgBox(RightPanel.Length & " panels to one side of the door allowed", MsgBoxStyle.Critical, "Max Panels")
                Exit For
            End If
            If RightPanel(x) Is Nothing Then
                frmAddPanel.thisIndex = x
                frmAddPanel.thisLocation = iLoc.iRight
                frmAddPanel.thisThick = readCmbOptionGL(iLoc.iRight)
                frmAddPanel.thisTotal = txtTotal.Text
                frmAddPanel.thisDoorW = txtDW.Text
                frmAddPanel.thisDoorH = txtDH.Text
                frmAddPanel.thisUnitH = txtUH.Text
                frmAddPanel.thisLevB = lblLev.Text
                frmAddPanel.thisLevT = lblLevT.Text
                frmAddPanel.ShowDialog()
                RightPanel(x) = frmAddPanel.thisPanel
                If Not frmAddPanel.editMode And frmAddPanel.saved Then
                    If hasSpecialOutage(lblRW.Text) Then
                        lblRW.Text = "Plumb" : lblPlumbDistR.Text = 0
                    End If
                    x -= 1
                    If x > -1 Then
                        If RightPanel(x) IsNot Nothing Then
                            With RightPanel(x)
                                For y = 0 To .mHardware.Length - 1
                                    If .mHardware(y).mHardwareLocation = PanelEdges.RightEdge Then
                                        .mHardware(y).mHardwareType = pnlHardwareTypes.delete
                                    End If
                                Next

                            End With
                        End If
                    End If
                End If
                frmAddPanel.Dispose()
                Exit For
            End If
        Next

        my3d()
        Display()
    End Sub

    Private Sub mnuConvertDirect_Click(sender As Object, e As EventArgs) Handles mnuToDirect.Click
        saveAsDirectGlass()
    End Sub

    Private Sub mnuExport_Click(sender As Object, e As EventArgs) Handles mnuExport.Click
        ' Export is blocked while the help box reports an error.
        If hasErrors() Then Exit Sub
        saveHeavy()
    End Sub

    Private Sub mnuImport_Click(sender As Object, e As EventArgs) Handles mnuImport.Click
        openHeavy()
    End Sub

    Private Sub mnuReset_Click(sender As Object, e As EventArgs) Handles mnuReset.Click
        'This provides flexibility to change slab height and pricing - then Increase to corner, cut-long and loose joint can change height and pricing
        HeavyReset()
        loadDefaults()
        Display()
    End Sub
    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        Close()
        MyBase.Dispose()
    End Sub

    Private Sub mnuSettings_Click(sender As Object, e As EventArgs) Handles mnuSettings.Click
        ' Settings, options and deductions share one pattern: a modal dialog, disposal, then
        ' Display to pick up whatever the dialog changed.
        frmSettings.ShowDialog()
        frmSettings.Dispose()
        Display()
    End Sub

    Private Sub mnuOptions_Click(sender As Object, e As EventArgs) Handles mnuOptions.Click
        frmOptions.ShowDialog()
        frmOptions.Dispose()
        Display()
    End Sub

    Private Sub mnuDeductions_Click(sender As Object, e As EventArgs) Handles mnuDeductions.Click
        frmDeductions.ShowDialog()
        frmDeductions.Dispose()
        Display()
    End Sub

    Private Sub mnuAttach_Click(sender As Object, e As EventArgs) Handles mnuAttach.Click
        ' The save is silent and happens before the dialog opens, because attachments are tied to
        ' the serial number.
        saveThis(True) 'make certain it is saved because we'll need serial number to attach
        frmAttach.OK_toMaintain = OK_toMaintain
        frmAttach.ShowDialog()
        frmAttach.Dispose()
        ' The menu caption is refreshed with the attachment count for the current serial.
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
    End Sub

    Private Sub mnuViewGlass_Click(sender As Object, e As EventArgs) Handles mnuViewGlass.Click
        ' And evaluates both sides, so a programmer still sees the error message but then
        ' continues to the view.
        If hasErrors() And Not Programmer() Then Exit Sub
        ' Parts are recalculated first so the dialog shows the current configuration.
        CalculatePacificParts()
        frmGlassView.ShowDialog()
        frmGlassView.Dispose()
        Display()
    End Sub

    Private Sub mnuViewBom_Click(sender As Object, e As EventArgs) Handles mnuViewBom.Click
        If hasErrors() And Not Programmer() Then Exit Sub
        CalculatePacificParts()
        frmBomView.ShowDialog()
        frmBomView.Dispose()
        Display()
    End Sub

    ''' <summary>
    ''' Walks DoorPanel, then glassLite, then panel, and returns False at the first missing link.
    ''' </summary>
    Private Function FabStockDoor() As Boolean
        'made from stock slab - but with no width modification
        If Not DoorPanel Is Nothing Then
            If Not DoorPanel.glassLite Is Nothing Then
                If DoorPanel.glassLite.panel.Fabstockdoor Then
                    Return True
                End If
            End If
        End If
        Return False
    End Function

    Private Sub mnuSubmit_Click(sender As Object, e As EventArgs) Handles mnuSubmit.Click
        ' The configuration is saved silently first; errors and the required PO and Builder fields
        ' are checked afterwards.
        saveThis(True)
        If hasErrors() Then Exit Sub
        If tPO.Text.Trim = "" Or tBuilder.Text.Trim = "" Then
            MsgBox("PO and Builder information required", MsgBoxStyle.Critical)
            Exit Sub
        End If
        updateUnitDetails()
        '------------------------------------------------------------------------------------------------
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
        ' Itemizing is restricted only when the stock-slab flag and the "Stock Door" label are
        ' both present.
        frmSalesOrder.restrictItemize = FabStockDoor() And lblIsStock.Text = "Stock Door"
        frmSalesOrder.isThin = (heavy = "T")
        ' IIf evaluates both branches, so PowderCoat runs even for glass-only orders, but the
        ' result passed is False for those.
        frmSalesOrder.hasPC = IIf(glassOnly(), False, PowderCoat(cmbColor.Text))
        frmSalesOrder.ShowDialog()
        ' For in-house users with a created order, the config is reloaded, and BOM, glass and
        ' image are saved, plus a quote PDF when none is attached. Every branch that matches locks
        ' the form by clearing OK_toMaintain.
        If inhouse And frmSalesOrder.createdThis Then
            MyOrder = dbConfig(SerialNum)
            Display()
            SaveBOM(SerialNum, "Pacific")
            SaveGlass(SerialNum, True)
            PB1.Image = Camera.Bmp
            SaveImage(SerialNum, PB1.Image)
            If Not quoteAttached(SerialNum) Then
                saveQuotePdf(False)
            End If
            OK_toMaintain = False
        ElseIf frmSalesOrder.createdThis Then
            MyOrder(2) = 2
            OK_toMaintain = False
        ElseIf MyOrder(2) = 8 And RoleIsCSR() Then
            OK_toMaintain = False
        ElseIf MyOrder(2) = 9 Then
            OK_toMaintain = False
        End If
        '----------------------------------------------------------------------------------------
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

    Private Sub tCust1_TextChanged(sender As Object, e As EventArgs) Handles tCust1.TextChanged
        ' The customer name is looked up again on every text change.
        tCust2.Text = dbCustomerName(tCust1.Text)
    End Sub

    Private Sub createNew()
        ' Either an error in the help box or a No answer cancels the action before any database
        ' change is made.
        If hasErrors() OrElse MsgBox("Are you sure you want to create a new configuraton like this one?", MsgBoxStyle.YesNo, "Create New") = MsgBoxResult.No Then Exit Sub
        'make the existing one inactive
        dbConfigInactive(SerialNum)
        'get new serial number - does not save it - 
        Dim nextSerial As Long = dbGetNextSerial()
        ' now save it with a new one
        If dbl(dbAttachCount(SerialNum)) > 0 Then
            dbCopyAttachments(SerialNum, nextSerial)
        End If
        SerialNum = nextSerial
        ' The new configuration is not stored yet; this tag makes the next saveThis insert it and
        ' mark it active.
        ssSerial.Tag = "new"
        OK_toMaintain = True
        modifiedDescription = ""

        MyOrder = newOrder(SerialNum)
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        btnProject.Visible = False
        ssSerial.Text = SerialNum
        ' Outside users start with an empty PO, while in-house users keep theirs; the builder is
        ' reset to the project name.
        If inhouse = False Then tPO.Text = ""
        tBuilder.Text = projectName()
        ckTwoPoints.Checked = False
        Display()
    End Sub
    Private Function projectName() As String
        Try
            ' Any failure in the lookup, such as a missing or short Project array, returns "".
            projectName = Project(2)
        Catch ex As Exception
            projectName = ""
        End Try
    End Function
    Private Sub mnuSaveAs_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        createNew()
    End Sub

    Private Sub mnuCustomer_Click(sender As Object, e As EventArgs) Handles tCust1.DoubleClick
        selectCustomer()
        Display()
    End Sub
    Private Sub selectCustomer()
        frmCustomer.cust = tCust2.Text
        If tLoc.Text = "" Then
            ' When no location is set, the dialog starts at MyUser(5).
            frmCustomer.cloc = MyUser(5)
        Else
            frmCustomer.cloc = tLoc.Text
        End If
        frmCustomer.ShowDialog()
        frmCustomer.Dispose()
        ' If customer can't be indexed after the dialog closes, the exception is swallowed and
        ' both fields keep their old values.
        Try
            tCust1.Text = customer(0)
            tLoc.Text = customer(3)
        Catch ex As Exception

        End Try
    End Sub

    Private Function hasErrors(Optional silent As Boolean = False) As Boolean
        ' InStr returns the position of the match, so any occurrence of "ERROR" counts as True.
        If InStr(txtHelp.Text, "ERROR") Then
            If Not silent Then
                MsgBox("Check the help box for identified issues", MsgBoxStyle.Critical, "Correct Errors")
            End If
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If hasErrors() Then Exit Sub
        saveThis()

    End Sub
    Private Sub saveThis(Optional ByVal silent As Boolean = False)
        Dim cons_FileName As String
        ' The XML file is named after the serial number inside tmpPath.
        cons_FileName = tmpPath & SerialNum.ToString & ".xml"
        ' A full save needs a positive serial and a form that may still be changed. The silent
        ' flag only skips the confirmation.
        If SerialNum > 0 And OK_toMaintain = True Then
            If silent Then
            ElseIf MsgBox("Save Changes", MsgBoxStyle.YesNo, "Pacific Series") = MsgBoxResult.No Then
                Exit Sub
            End If
            ' Stops while the help box already holds "ERRORS", for example the status-conflict
            ' message written below.
            If InStr(txtHelp.Text, "ERRORS") Then Exit Sub
            If unitBOM Is Nothing Then Exit Sub
            ' Reloads the stored status and compares it with MyOrder(2). If it was changed
            ' elsewhere, the save stops and the help box shows who changed it and when, so an old
            ' copy does not overwrite it.
            Dim configCheck() As String = dbConfig(SerialNum)
            If configCheck(2) IsNot Nothing AndAlso MyOrder(2) <> configCheck(2) Then
                Dim g As String = Status_toString(configCheck(2), configCheck(68))
                Dim msg As String = String.Format("! Status changed to {0} by {1} at {2}", g, configCheck(9), configCheck(10))
                txtHelp.Text = String.Format("ERRORS{0}{1}", vbCrLf, msg)
                Exit Sub
            End If
            ' The XML is written first because both the insert and the update record the file
            ' name.
            HeavyConfigSave(cons_FileName)
            If ssSerial.Tag = "new" Then
                dbConfigInsert(SerialNum, cons_FileName, "Pacific Series", "")
                dbConfigActive(SerialNum)
                ssSerial.Tag = ""
            Else
                dbConfigUpdate(SerialNum, cons_FileName)
            End If

            dbConfigUpdateCustomer(SerialNum, tLoc.Text, tCust1.Text, tPO.Text, tBuilder.Text)
            updateUnitDetails()
            SaveBOM(SerialNum, "Pacific")
            SaveGlass(SerialNum, True)
            PB1.Image = Camera.Bmp
            SaveImage(SerialNum, PB1.Image)
            ' MyOrder is reloaded so later status checks compare against what was just stored.
            MyOrder = dbConfig(SerialNum)
        ElseIf MyOrder(2) = 1 Then
            'do not save until order submitted.
        Else
            ' For a form that may not be changed, only glass and image are saved, with
            ' OK_toMaintain passed on.
            SaveGlass(SerialNum, OK_toMaintain)
            PB1.Image = Camera.Bmp
            SaveImage(SerialNum, PB1.Image)
        End If
    End Sub

End Class
