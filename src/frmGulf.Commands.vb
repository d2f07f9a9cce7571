' Handles the Gulf configuration form's commands: adding right-side panels, saving, submitting as
' a sales order, copying to a new serial, converting to a Direct Glass order, and opening modal
' helper forms. Most commands set public fields on a default form instance, call ShowDialog, read
' results back, dispose the form, then call Display to redraw. Saving goes through saveThis, which
' writes the configuration XML under tmpPath, inserts or updates the database row depending on the
' "new" tag on ssSerial, then stores unit details, BOM, glass and image. The error gate is text
' based: hasErrors and several other checks search txtHelp for error markers, so commands depend
' on that help text being current. The heavy, unit and fab fields are filled by updateUnitDetails
' and later read by the submit command.
Partial Public Class frmGulf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Decides whether saveThis does a full save; it is cleared after a submission or conversion
    ''' and passed on to the attachments form.
    ''' </summary>
    Public OK_toMaintain As Boolean
    ''' <summary>
    ''' Classification codes set by updateUnitDetails; submit joins heavy and fab into the lead-time
    ''' string and treats heavy = "T" as thin, so they must be refreshed before they are read.
    ''' </summary>
    Dim heavy, unit, fab As String
    ''' <summary>
    ''' Only read here through projectName, at index 2.
    ''' </summary>
    Dim Project() As String

    ''' <summary>
    ''' Fills the first empty RightPanel slot through the add-panel dialog. With three slots that
    ''' are all filled, i = 0 and 1 fail both tests and i = 2 shows the maximum message.
    ''' </summary>
    Private Sub btnAddRightPanel_Click(sender As System.Object, e As System.EventArgs) Handles btnAddRightPanel.Click
        For i As Integer = 0 To UBound(RightPanel)
            ' The limit test comes first so that a filled last slot reports the maximum instead of
            ' being reopened; an empty last slot still falls through to the next test.
            If i = UBound(RightPanel) And RightPanel(i) IsNot Nothing Then
                MsgBox(CStr(RightPanel.Length) & " panels to one side of the door allowed", MsgBoxStyle.Critical, "Max Panels")
                Exit For
            End If
            If RightPanel(i) Is Nothing Then
                My.Forms.frmGulfAddPanel.thisIndex = i
                My.Forms.frmGulfAddPanel.thisLocation = m3dPanel.iLoc.iRight
                My.Forms.frmGulfAddPanel.thisTotal = txtTotal.Text
                My.Forms.frmGulfAddPanel.thisDoorW = txtDW.Text
                My.Forms.frmGulfAddPanel.thisDoorH = txtDH.Text
                My.Forms.frmGulfAddPanel.thisUnitH = txtDH.Text
                My.Forms.frmGulfAddPanel.thisLevB = lblLev.Text
                My.Forms.frmGulfAddPanel.thisGlass = cmbGlass.SelectedItem
                My.Forms.frmGulfAddPanel.ShowDialog()
                ' The slot takes the dialog's thisPanel value as it stands; my3d and Display then
                ' rebuild the model and the screen from the array.
                RightPanel(i) = My.Forms.frmGulfAddPanel.thisPanel
                My.Forms.frmGulfAddPanel.Dispose()
                Exit For
            End If
        Next
        ' Runs even after the maximum message, so the view is always rebuilt.
        my3d()
        Display()
    End Sub
    Private Sub mnuConvertDirect_Click(sender As System.Object, e As System.EventArgs) Handles mnuToDirect.Click
        saveAsDirectGlass()
    End Sub
    Private Sub mnuExport_Click(sender As System.Object, e As System.EventArgs) Handles mnuExport.Click
        If hasErrors() Then Exit Sub
        saveGulf()
    End Sub
    Private Sub mnuImport_Click(sender As System.Object, e As System.EventArgs) Handles mnuImport.Click
        openGulf()
    End Sub
    Private Sub mnuReset_Click(sender As System.Object, e As System.EventArgs) Handles mnuReset.Click
        ' GulfReset runs before loadDefaults so the defaults are applied to a cleared
        ' configuration before the redraw.
        GulfReset()
        loadDefaults()
        Display()
    End Sub
    Private Sub mnuExit_Click(sender As System.Object, e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
        MyBase.Dispose()
    End Sub
    Private Sub mnuSettings_Click(sender As System.Object, e As System.EventArgs)
        My.Forms.frmSettings.ShowDialog()
        My.Forms.frmSettings.Dispose()
        Display()
    End Sub
    Private Sub mnuOptions_Click(sender As System.Object, e As System.EventArgs) Handles mnuOptions.Click
        My.Forms.frmGulfOptions.ShowDialog()
        My.Forms.frmGulfOptions.Dispose()
        Display()
    End Sub
    Private Sub mnuAttach_Click(sender As System.Object, e As System.EventArgs) Handles mnuAttach.Click
        ' The silent save runs first so the attachments dialog works against the stored serial;
        ' the menu caption is then refreshed with the new attachment count.
        saveThis(True)
        My.Forms.frmAttach.OK_toMaintain = OK_toMaintain
        My.Forms.frmAttach.ShowDialog()
        My.Forms.frmAttach.Dispose()
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
    End Sub
    Private Sub mnuViewGlass_Click(sender As System.Object, e As System.EventArgs) Handles mnuViewGlass.Click
        ' Programmer() lets the glass and BOM views open despite errors; CalculateGulfParts
        ' refreshes the parts before either view reads them.
        If hasErrors() And Not Programmer() Then Exit Sub
        CalculateGulfParts()
        My.Forms.frmGlassView.ShowDialog()
        My.Forms.frmGlassView.Dispose()
        Display()
    End Sub
    Private Sub mnuViewBom_Click(sender As System.Object, e As System.EventArgs) Handles mnuViewBom.Click
        If hasErrors() And Not Programmer() Then Exit Sub
        CalculateGulfParts()
        My.Forms.frmBomView.ShowDialog()
        My.Forms.frmBomView.Dispose()
        Display()
    End Sub
    Private Sub mnuSubmit_Click(sender As System.Object, e As System.EventArgs) Handles mnuSubmit.Click
        ' Saves silently first, then refuses on errors or on a PO or Builder that is blank after
        ' trimming, so spaces alone count as missing.
        saveThis(True)
        If hasErrors() Then Exit Sub
        If tPO.Text.Trim = "" Or tBuilder.Text.Trim = "" Then
            MsgBox("PO and Builder information required", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Must run before the next lines, because it sets heavy and fab, which feed leadTimes and
        ' isThin.
        updateUnitDetails()
        My.Forms.frmSalesOrder.thisPO = tPO.Text
        My.Forms.frmSalesOrder.thisBuilder = tBuilder.Text
        My.Forms.frmSalesOrder.leadTimes = heavy & fab
        My.Forms.frmSalesOrder.thisPrice = CStr(unitBOM.BomNetPrice)
        ' When the status slot MyOrder(2) is 10, the price comes from MyOrder(21) instead of the
        ' BOM net price.
        If MyOrder(2) = 10 Then My.Forms.frmSalesOrder.thisPrice = MyOrder(21)
        My.Forms.frmSalesOrder.thisNORREVO = optNORREVO
        My.Forms.frmSalesOrder.thisBOM = unitBOM
        My.Forms.frmSalesOrder.thisCust = customer
        My.Forms.frmSalesOrder.thisOrder = MyOrder
        My.Forms.frmSalesOrder.thisSerial = SerialNum
        My.Forms.frmSalesOrder.restrictItemize = True
        My.Forms.frmSalesOrder.isThin = (heavy = "T")
        My.Forms.frmSalesOrder.hasPC = PowderCoat(cmbColor.Text)
        My.Forms.frmSalesOrder.ShowDialog()
        ' In-house creation reloads the order row and stores BOM, glass, image and, if none is
        ' attached yet, the quote PDF. Other creations only set the local status to "2". Status 8
        ' for a CSR role, or status 9, also locks the form. Each of these branches clears
        ' OK_toMaintain.
        If inhouse And My.Forms.frmSalesOrder.createdThis Then
            MyOrder = dbConfig(CStr(SerialNum))
            Display()
            SaveBOM(SerialNum, "Gulf")
            SaveGlass(SerialNum, -1)
            PB1.Image = Camera.Bmp
            SaveImage(SerialNum, PB1.Image)
            If quoteAttached(SerialNum) = False Then
                saveQuotePdf(False)
            End If
            OK_toMaintain = False
        ElseIf My.Forms.frmSalesOrder.createdThis Then
            MyOrder(2) = CStr(2)
            OK_toMaintain = False
        ElseIf MyOrder(2) = 8 And RoleIsCSR() Then
            OK_toMaintain = False
        ElseIf MyOrder(2) = 9 Then
            OK_toMaintain = False
        End If
        ' PO and Builder are copied back whether or not an order was created, and they are read
        ' before Dispose releases the dialog.
        tPO.Text = My.Forms.frmSalesOrder.tPO.Text
        tBuilder.Text = My.Forms.frmSalesOrder.tBuilder.Text
        My.Forms.frmSalesOrder.Dispose()
        ' Submit availability and form editability are recomputed from the status that may just
        ' have changed.
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        Display()
    End Sub
    Private Sub mnuDefaults_Click(sender As System.Object, e As System.EventArgs) Handles mnuDefaultView.Click
    End Sub
    Private Sub tCust1_TextChanged(sender As Object, e As System.EventArgs) Handles tCust1.TextChanged
        ' Looks up the customer name on every text change, including changes made in code by
        ' selectCustomer.
        tCust2.Text = dbCustomerName(tCust1.Text)
    End Sub
    ''' <summary>
    ''' Starts a copy of the current configuration under a new serial: the old one is marked
    ''' inactive, attachments are copied, and MyOrder is replaced by newOrder. The "new" tag makes
    ''' the next saveThis insert the row instead of updating it.
    ''' </summary>
    Private Sub createNew()
        ' OrElse means the confirmation prompt appears only when there are no errors.
        If hasErrors() OrElse MsgBox("Are you sure you want to create a new configuraton like this one ?", MsgBoxStyle.YesNo, "Create New") = MsgBoxResult.No Then Exit Sub
        dbConfigInactive(SerialNum)
        Dim newSer As Long = dbGetNextSerial()
        If dbl(dbAttachCount(SerialNum)) > 0 Then
            ' has attachments to copy
            dbCopyAttachments(SerialNum, newSer)
        End If
        SerialNum = newSer
        ssSerial.Tag = "new"
        OK_toMaintain = True
        modifiedDescription = ""
        MyOrder = newOrder(SerialNum)
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        btnProject.Visible = False
        ssSerial.Text = CStr(SerialNum)
        ' Outside in-house use the PO is blanked, and Builder is always reset to the project name.
        If inhouse = False Then
            tPO.Text = ""
        End If
        tBuilder.Text = projectName()
        Display()
    End Sub
    ''' <summary>
    ''' Returns Project(2), or "" when Project is Nothing or too short, since any exception is
    ''' swallowed.
    ''' </summary>
    Private Function projectName() As String
        Try
            Return Project(2)
        Catch ex As Exception
        End Try
        Return ""
    End Function
    Private Sub mnuSaveAs_Click(sender As System.Object, e As System.EventArgs) Handles mnuNew.Click, btnNew.Click
        createNew()
    End Sub
    Private Sub mnuCustomer_Click(sender As System.Object, e As System.EventArgs) Handles mnuCustomer.Click, tCust1.DoubleClick
        ' When theVill is set, the customer cannot be changed.
        If theVill Then Exit Sub
        selectCustomer()
        Display()
    End Sub
    ''' <summary>
    ''' Passes the current name and location to the customer dialog, falling back to MyUser(5) when
    ''' the location is blank, then reads the shared customer array. A missing or short array leaves
    ''' the fields unchanged.
    ''' </summary>
    Private Sub selectCustomer()
        My.Forms.frmCustomer.cust = tCust2.Text
        If tLoc.Text = "" Then
            My.Forms.frmCustomer.cloc = MyUser(5)
        Else
            My.Forms.frmCustomer.cloc = tLoc.Text
        End If
        My.Forms.frmCustomer.ShowDialog()
        My.Forms.frmCustomer.Dispose()
        Try
            tCust1.Text = customer(0)
            tLoc.Text = customer(3)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' InStr returns a position, and any nonzero position counts as True, so "ERRORS" written by
    ''' saveThis also matches. silent suppresses the message box.
    ''' </summary>
    Private Function hasErrors(Optional silent As Boolean = False) As Boolean
        If InStr((txtHelp.Text), "ERROR") Then
            If silent = False Then MsgBox("Check the help box for identified issues", MsgBoxStyle.Critical, "Correct Errors")
            Return True
        End If
        Return False
    End Function
    Private Sub btnReviseDate_Click(sender As System.Object, e As System.EventArgs) Handles btnReviseDate.Click
        Dim myPrompt As String = String.Format("Yes - Change Dates{0}No - Do Nothing{1}Cancel - Cancel Order", vbNewLine, vbNewLine)
        ' Yes opens date revision, Cancel opens the cancel-after-order form with MyOrder(14) as
        ' TID, and No does nothing.
        Dim myChoice As Integer = MsgBox(myPrompt, MsgBoxStyle.YesNoCancel, "Change or Cancel")
        If myChoice = MsgBoxResult.Yes Then
            My.Forms.frmReviseDate.ShowDialog()
            My.Forms.frmReviseDate.Dispose()
        ElseIf myChoice = MsgBoxResult.Cancel Then
            My.Forms.frmCancelAfterOrder.TID = MyOrder(14)
            My.Forms.frmCancelAfterOrder.ShowDialog()
            ' complete is read before Dispose, and only a completed cancellation closes this form.
            If My.Forms.frmCancelAfterOrder.complete Then
                Me.Close()
            End If
            My.Forms.frmCancelAfterOrder.Dispose()
        End If
    End Sub
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        If hasErrors() Then Exit Sub
        saveThis()
    End Sub
    ''' <summary>
    ''' A full save needs serial &gt; 0 and OK_toMaintain; silent skips the prompt. Otherwise,
    ''' unless the status is 1, only the glass and the image are saved.
    ''' </summary>
    Private Sub saveThis(Optional silent As Boolean = False)
        Dim xmlfile As String = tmpPath & SerialNum.ToString & ".xml"
        If SerialNum > 0 And OK_toMaintain = True Then
            If silent OrElse (MsgBox("Save Changes", MsgBoxStyle.YesNo, "Gulf Series") = MsgBoxResult.Yes) Then
                If InStr(txtHelp.Text, "ERRORS") Then
                    Exit Sub
                End If
                If unitBOM Is Nothing Then Exit Sub
                ' Re-reads the stored row and compares its status with MyOrder(2). If they differ,
                ' the save aborts and an ERRORS message naming who changed it and when is placed
                ' in txtHelp, which also blocks later hasErrors-gated commands.
                Dim CFG() As String = dbConfig(CStr(SerialNum))
                If CFG(2) IsNot Nothing Then
                    If MyOrder(2) <> CFG(2) Then
                        ' someone changed the order status and forgot that you were in the screen
                        Dim saveStat As String = Status_toString(CInt(CFG(2)), CFG(68))
                        Dim errMsg As String = String.Format("! Status changed to {0} by {1} at {2}", saveStat, CFG(9), CFG(10))
                        txtHelp.Text = String.Format("ERRORS{0}{1}", vbNewLine, errMsg)
                        Exit Sub
                    End If
                End If
                ' The XML is written first because the insert and the update both take the file
                ' path.
                GulfConfigSave(xmlfile)
                ' The tag set by createNew is cleared after the insert, so later saves take the
                ' update branch.
                If ssSerial.Tag = "new" Then
                    'save new
                    dbConfigInsert(SerialNum, xmlfile, "Gulf Series", "")
                    dbConfigActive(SerialNum)
                    ssSerial.Tag = ""
                Else
                    'over-write existing
                    dbConfigUpdate(SerialNum, xmlfile)
                End If
                dbConfigUpdateCustomer(SerialNum, tLoc.Text, tCust1.Text, tPO.Text, tBuilder.Text)
                updateUnitDetails()
                SaveBOM(SerialNum, "Gulf")
                SaveGlass(SerialNum, -1)
                PB1.Image = Camera.Bmp
                SaveImage(SerialNum, PB1.Image)
                ' Reloading MyOrder keeps the in-memory status equal to the stored one, so the
                ' next save's comparison passes.
                MyOrder = dbConfig(CStr(SerialNum))
            End If
        ElseIf MyOrder(2) <> 1 Then
            ' CInt(True) is -1 and CInt(False) is 0 in VB, so the flag reaches SaveGlass as -1 or
            ' 0.
            SaveGlass(SerialNum, CInt(OK_toMaintain))
            PB1.Image = Camera.Bmp
            SaveImage(SerialNum, PB1.Image)
        End If
    End Sub
    ''' <summary>
    ''' Gathers display fields from the controls and the BOM and writes them for serial, which
    ''' defaults to SerialNum, through dbConfigUpdateDetails. It also leaves heavy, unit and fab set
    ''' for submit.
    ''' </summary>
    Private Sub updateUnitDetails(Optional serial As Long = 0)
        If serial = 0 Then serial = SerialNum
        Dim color As String = ""
        Dim glass As String = ""
        Dim door As String = ""
        Dim NORREVO As String = ""
        Dim stock As String = ""
        Dim fabDoor As String = ""
        Dim Thick As String = ""
        Dim Thick2 As String = ""
        Dim Count As String = ""
        Dim style As String = ""
        Dim shlr As String = ""
        Dim Theme As String = ""
        Dim ripFlag As String = ""
        Dim thisVill As String = ""
        Dim Qty As String = "1"
        Dim Weight As String = ""
        Dim thickQty As Single
        Dim thick2Qty As Single
        color = cmbColor.Text
        glass = cmbGlass.Text
        door = CType(txtDH, TextBox).Text
        NORREVO = IIf(ckNORREVO.Checked, "1", "0")
        stock = IIf(lblIsStock.Text = "Stock Door", "1", "0")
        fabDoor = IIf(ckFabDoor.Checked, "1", "0")
        ripFlag = IIf(hasRip, "1", "0")
        thisVill = IIf(theVill, "1", "0")
        Qty = CStr(unitBOM.Qty)
        ' Powder-coat colours get the prefix "PC_" unless they already contain "PC".
        If PowderCoat(color) And InStr(color, "PC") = 0 Then color = "PC_" & color
        Theme = "FM"
        ' The theme defaults to "FM" and is overridden by the two semi options.
        If GulDoorOpt = GulDoorOpts.SemiFL14 Then Theme = "S4"
        If GulDoorOpt = GulDoorOpts.SemiFL38 Then Theme = "S8"
        If optGlazedKD = "KD Door KD Panel" Then glass = "KD"
        If Not noDoor Then
            If optHandleLocation = m3dPanel.iLoc.iLeft Then shlr = "Shower Head Left"
            If optHandleLocation = m3dPanel.iLoc.iRight Then shlr = "Shower Head Right"
        End If
        Weight = BomWeight(unitBOM)
        ' There are three cases: a door assembly without custom glass gives "S" with a fab of one
        ' space, custom glass gives "T" or "H" with counts, and anything else leaves the codes
        ' blank with zero counts.
        If hasDoorAssembly() And Not hasCustomGlass(unitBOM) Then
            heavy = "S"
            unit = ""
            fab = " "
            Thick = CStr(0) : Thick2 = CStr(0) : Count = CStr(0)
        Else
            If hasCustomGlass(unitBOM) Then
                heavy = "T"
                ' "U" is used for the three listed glazing choices, and "G" for all others.
                unit = IIf(gulGlazedKD = "Complete Unit" Or gulGlazedKD = "Glazed Door KD Panel" Or gulGlazedKD = "Door Only", "U", "G")
                If unitBOM Is Nothing Then Exit Sub
                Dim HF As String = "N"
                ' Only groups named "TEMP..." are scanned, using substring matches. A part holding
                ' TG-38 with qty 2 plus one holding TG-14 with qty 1 gives Thick "2", Thick2 "1"
                ' and heavy "H".
                For i As Integer = 0 To unitBOM.BomItemCount - 1
                    If _Left(unitBOM(i).Name, 4) = "TEMP" Then
                        For k As Integer = 0 To unitBOM(i).ItemCount - 1
                            Dim part As String = unitBOM(i)(k).Part
                            Dim qt As Single = unitBOM(i)(k).Qty
                            If InStr(part, "TG-38") > 0 Or InStr(part, "TG-12") > 0 Then
                                thickQty += qt : heavy = "H"
                            End If
                            If InStr(part, "TG-14") > 0 Or InStr(part, "TG-316") > 0 Then thick2Qty += qt
                            ' A single matching part in any TEMP group sets fab to "F". Short
                            ' codes such as "EM" match anywhere in the part name.
                            If InStr(part, "EFP") > 0 Or InStr(part, "EM") > 0 Or InStr(part, "NH") > 0 Or InStr(part, "NF") > 0 Or InStr(part, "HS") > 0 Or InStr(part, "HC") > 0 Or InStr(part, "EHP") > 0 Or InStr(part, "NC") > 0 Or InStr(part, "RADIUS") > 0 Then HF = "F"
                        Next
                    End If
                Next
                fab = HF
                Thick = CStr(thickQty) : Thick2 = CStr(thick2Qty) : Count = m3dPanel.BP_panelCount().ToString
            Else
                heavy = "" : unit = "" : fab = ""
                Thick = CStr(0) : Thick2 = CStr(0) : Count = CStr(0)
            End If
        End If
        style = ""
        dbConfigUpdateDetails(serial, color, glass, door, NORREVO, stock, fabDoor, heavy, unit, fab, Thick, Thick2, Count, Theme, shlr, ripFlag, thisVill, Qty, Weight, style, prodDetail())
    End Sub
    Private Function hasDoorAssembly() As Boolean
        ' True when the BOM holds a door assembly group.
        If unitBOM Is Nothing Then Return False
        For i As Integer = 0 To unitBOM.BomItemCount - 1
            If isDoorAssy(unitBOM(i).Name) Then Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Refuses on ERRORS, on a colour starting with "PC", or on a door assembly. Otherwise it
    ''' saves, then builds a tDirect under a new serial: hardware from setup and door-assembly
    ''' groups, and glass lites from groups whose names start with T or S.
    ''' </summary>
    Private Sub saveAsDirectGlass()
        If InStr(txtHelp.Text, "ERRORS") Then
            Exit Sub
        End If
        If _Left(cmbColor.Text, 2) = "PC" Then
            MsgBox("Powder Coated color options are not translatable to Direct Glass", MsgBoxStyle.OkCancel, "Error")
            Exit Sub
        End If
        If hasDoorAssembly() Then
            MsgBox(String.Format("Configuration contains a Door Assembly.{0}Conversion to Direct Order is not allowed", vbNewLine), MsgBoxStyle.OkOnly, "Error")
            Exit Sub
        End If
        saveThis(True)
        Dim newSer As Long = dbGetNextSerial()
        Dim xmlfile As String = tmpPath & CStr(newSer) & ".xml"
        ' Everything is guarded by a positive serial; otherwise only Display runs.
        If newSer > 0 Then
            ' modifiedDescription is blank while the direct records are written and is restored at
            ' the end.
            Dim modDesc As String = modifiedDescription
            modifiedDescription = ""
            Dim dg As tDirect = New tDirect
            Dim hdwList As New List(Of hdwItem)
            Dim glsList As New List(Of glsLite)
            For K As Integer = 0 To unitBOM.BomItemCount - 1
                If isSetup(unitBOM(K).Name) Or isDoorAssy(unitBOM(K).Name) Then
                    For kK As Integer = 0 To unitBOM(K).ItemCount - 1
                        Dim hdw As hdwItem = New hdwItem
                        hdw.part = unitBOM(K)(kK).Part
                        hdw.desc = unitBOM(K)(kK).Desc
                        ' Quantities are rounded to three places, so 1.23456 becomes 1.235.
                        hdw.quantity = Math.Round(CDbl(unitBOM(K)(kK).Qty), 3)
                        hdw.UOM = unitBOM(K)(kK).Uom
                        SeparateDescriptionForDirectOrder(unitBOM(K)(kK), hdw, cmbColor.Text)
                        hdwList.Add(hdw)
                    Next
                ElseIf _Left(unitBOM(K).Name, 1) = "T" Or _Left(unitBOM(K).Name, 1) = "S" Then
                    Dim gls As glsLite = New glsLite
                    gls = unitBOM(K).GlassLite
                    glsList.Add(gls)
                End If
            Next
            dg.hardware = hdwList.ToArray
            dg.panels = glsList.ToArray
            DirectConfigSave(xmlfile, dg)
            ' The current serial is passed as the reference for the new Direct Glass row.
            dbConfigInsert(newSer, xmlfile, "Direct Glass", CStr(SerialNum))
            dbConfigUpdateCustomer(newSer, tLoc.Text, tCust1.Text, tPO.Text, tBuilder.Text)
            updateUnitDetails(newSer)
            CalculateDirectGlassBOM(dg)
            SaveBOM(CStr(newSer), "Direct")
            Dim qStr As String = ""
            If dbl(dbAttachCount(SerialNum)) > 0 Then
                dbCopyAttachments(SerialNum, newSer)
                qStr = " with Attachments included"
            End If
            ' Unless the status is 4 or 5, the original is marked converted to the new serial and
            ' locked.
            If MyOrder(2) <> 4 And MyOrder(2) <> 5 Then
                dbConfigUpdateStatusConverted(SerialNum, CStr(newSer))
                OK_toMaintain = False
                setForm_OK_toMaintain()
            End If
            MsgBox("This order has been converted to a Direct Glass order" & qStr & vbNewLine & "New Serial number is : " & CStr(newSer), MsgBoxStyle.Information, CStr(newSer) & " Created")
            MyOrder(74) = CStr(newSer)
            modifiedDescription = modDesc
        End If
        Display()
    End Sub
    ''' <summary>
    ''' Each PDF button differs only in the pdfs kind it passes to createPdf.
    ''' </summary>
    Private Sub btnLoad_Click_1(sender As System.Object, e As System.EventArgs) Handles btnLoad.Click
        createPdf(pdfs.Load, True)
    End Sub
    Private Sub btnProd_Click(sender As System.Object, e As System.EventArgs) Handles btnProd.Click
        createPdf(pdfs.Prod, True)
    End Sub
    Private Sub btnGlass_Click(sender As System.Object, e As System.EventArgs) Handles btnGlass.Click
        createPdf(pdfs.Glass, True)
    End Sub
    Private Sub btnLabel_Click(sender As System.Object, e As System.EventArgs) Handles btnLabel.Click
        createPdf(pdfs.Label, True)
    End Sub
    Private Sub btnQuote_Click(sender As System.Object, e As System.EventArgs) Handles btnQuote.Click
        createPdf(pdfs.Quote, True)
    End Sub
    ''' <summary>
    ''' Grows the array by one slot. Starting from {}, UBound is -1, so the first value lands at
    ''' index 0.
    ''' </summary>
    Private Sub addQuoteData(ByRef myData() As String, val As String)
        Dim ub As Integer = UBound(myData)
        ReDim Preserve myData(ub + 1)
        myData(ub + 1) = val
    End Sub
    Private Function collectQuoteData() As String()
        Dim myData() As String = {}
        If theVill Then addQuoteData(myData, "The Villages")
        addQuoteData(myData, "Door Type: " & cmbDoor.Text)
        ' Only the two semi door options add the left and right pull lines.
        If GulDoorOpt = GulDoorOpts.SemiFL14 Or GulDoorOpt = GulDoorOpts.SemiFL38 Then
            addQuoteData(myData, "Door Pull Left: " & cmbBarL.Text)
            addQuoteData(myData, "Door Pull Right: " & cmbBarR.Text)
        End If
        If optNORREVO Then addQuoteData(myData, "NORREVO Glass Protection")
        Return myData
    End Function
End Class
