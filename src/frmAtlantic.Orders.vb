Partial Public Class frmAtlantic
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gate for editing this order. setForm_OK_toMaintain copies it onto the save button, size and
    ''' option panels and menus, and saveThis writes nothing to the database while it is False. It
    ''' is set by StatusOK_toMaintain, by the new-order path in Shown, and cleared by a saved
    ''' project quote or a Direct Glass conversion.
    ''' </summary>
    Public OK_toMaintain As Boolean
    ''' <summary>
    ''' Linked project row from dbProject. An empty first element, or no array at all, means the
    ''' order has no project, and isProjectInGoodStatus then lets quotes through.
    ''' </summary>
    Private Project() As String
    Friend WithEvents mnuSubmit As ToolStripMenuItem
    Friend WithEvents btnQuote As Button
    Friend WithEvents btnProject As Button

    ''' <summary>
    ''' Runs the project dialog modally; only a save in the dialog changes this order.
    ''' </summary>
    Private Sub ShowProjectDetail()
        frmProjectDetail.ShowDialog()

        ' Read both results before Dispose; after it, frmProjectDetail would give a fresh default
        ' form with reset values.
        Dim Price As Single = frmProjectDetail.price
        Dim Saved As Boolean = frmProjectDetail.saved

        frmProjectDetail.Dispose()
        If Saved Then
            ' The project is read again so Project reflects what the dialog just saved.
            Project = dbProject(SerialNum)
            dbConfigQuoted(SerialNum, Price)

            ' Status 10 is the priced-project state. isProjectInGoodStatus requires it for a
            ' quote, and collectQuotePrice then takes the price from slot 21 instead of the BOM.
            MyOrder(2) = 10
            MyOrder(21) = Price
            ' A saved quote locks maintenance and submitting, then enables quoting.
            OK_toMaintain = False
            Me.mnuSubmit.Enabled = False
            setForm_OK_toMaintain()
            Me.btnQuote.Enabled = True
            Me.btnProject.Visible = True
        End If
    End Sub

    Private Sub btnDefault_Click(sender As Object, e As EventArgs) Handles btnDefault.Click
        ' Only programmers can unlock maintenance here.
        If ProgrammerMe() Then
            OK_toMaintain = True

            ' Pushes the flag onto the edit controls; OK_toMaintain alone changes nothing on
            ' screen.
            setForm_OK_toMaintain()
        End If
    End Sub

    Private Sub txtHelp_GotFocus(sender As Object, e As EventArgs) Handles txtHelp.GotFocus
        ' Focus moves on to the next tab stop, without wrapping.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
    End Sub

    Private Sub btnTransaction_Click(sender As Object, e As EventArgs) Handles btnTransaction.Click
        ' The serial must be set before ShowDialog so the status dialog opens on this order.
        ' Dispose makes the next use start from a fresh default instance.
        frmAssemblyStatus.Serial = SerialNum
        frmAssemblyStatus.ShowDialog()
        frmAssemblyStatus.Dispose()
    End Sub

End Class
Partial Public Class frmAtlantic
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Glass weight class and fabrication flag filled by updateUnitDetails on each call, in both
    ''' branches, before being passed to dbConfigUpdateDetails.
    ''' </summary>
    Private heavy As String, fab As String

    ''' <summary>
    ''' Does nothing until Shown sets frmLoaded, or while Loading. Copies the choices into the shared
    ''' option values, then refreshes the help box and the 3D view.
    ''' </summary>
    Public Sub Display()
        If Not frmLoaded Then Exit Sub
        If Loading Then Exit Sub

        ' InStr returns 0 when the text is absent, so NORREVO can be ticked for any glass except a
        ' "Shower Guard" choice.
        ckNORREVO.Enabled = InStr(cmbGlass.Text, "Shower Guard") = 0
        ' A locked order keeps its stored NORREVO tick; only an editable one is unticked when the
        ' glass rules it out.
        If OK_toMaintain And Not ckNORREVO.Enabled Then ckNORREVO.Checked = False

        ' The branch is the first two characters of the customer name box.
        branch = _Left(tCust2.Text, 2)
        optHDColor = cmbColor.SelectedItem
        optGLColor = cmbGlass.SelectedItem
        AtlDoorOpt = cmbDoor.SelectedIndex
        AtlStrikeOpt = cmbDrStrike.SelectedIndex
        AtlTopOpt = cmbTop.SelectedIndex
        AtlCurbOpt = cmbCurb.SelectedIndex
        AtlBaseOptL = cmbBaseL.SelectedIndex
        AtlBaseOptR = cmbBaseR.SelectedIndex
        AtlAngleWallL = cmbAWL.SelectedIndex
        AtlAngleWallR = cmbAWR.SelectedIndex
        AtlButtGlazed = ckButtGlaze.Checked
        ' A notched panel cannot sit on a threshold base, so its side moves to the wall channel.
        If hasNotchedPanelL() And AtlBaseOptL = AtlBaseOpts.Thold Then cmbBaseL.SelectedIndex = AtlBaseOpts.WallCH
        If hasNotchedPanelR() And AtlBaseOptR = AtlBaseOpts.Thold Then cmbBaseR.SelectedIndex = AtlBaseOpts.WallCH
        lblBaseL.Visible = hasPanelBaseL()
        cmbBaseL.Visible = hasPanelBaseL()
        lblBaseR.Visible = hasPanelBaseR()
        cmbBaseR.Visible = hasPanelBaseR()

        optHandle = cmbHandle.SelectedIndex
        optHandleLocation = IIf(ckHandleLeft.Checked, iLoc.iLeft, iLoc.iRight)
        ' For a user-placed handle the stored edge, bottom and hole values are written back into
        ' their boxes, so the boxes show what the shared options hold.
        If optHandlePosition = HandlePositions.User Then
            txtPE.Text = optHandleEdge
            txtPB.Text = optHandleBottom
            cmbHole.SelectedItem = optHandleHole
        End If

        ' Feedback is refreshed before the 3D model is rebuilt, and the picture box takes the
        ' camera bitmap only after my3d has drawn it.
        liveFeedback()
        my3d()
        PB1.Image = Camera.Bmp
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter acts like Tab. Suppressing the key press keeps the Enter from also reaching the
        ' focused control.
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmAtlantic_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Before Shown sets frmLoaded, Display returns at once, so resizes during startup do no
        ' work.
        Display()
    End Sub

    Private Sub frmAtlantic_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Lookup tables are loaded here and released again in FormClosing, so each opening reads
        ' them fresh. Display is still inert at this point because frmLoaded is set only in Shown.
        If Dev Then BackColor = DevColor
        If inhouse Then cmbColor.Items.Add("PC Matte Black")
        NS_Parts = dbNS_Parts()
        GridPrices = dbAtlanticGrid()
        custPrice = dbCustPrice()
        loadDefaults()
    End Sub

    Private Sub frmAtlantic_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Set first, or every Display below would return at once.
        frmLoaded = True
        ssName.Text = MyUser(3)
        ssRole.Text = Role_toString(MyUser(4))
        ssEmail.Text = MyUser(6)
        ssLocation.Text = MyUser(5)
        If SerialNum > 0 Then
            ssSerial.Text = SerialNum
            ' Temp file path for this serial, handed to AtlanticConfigOpen to load the stored
            ' configuration.
            Dim myConfig As String = tmpPath & SerialNum.ToString & ".xml"
            MyOrder = dbConfig(SerialNum)
            ' A configuration held elsewhere is closed without claiming or saving it.
            If MyOrder(80) <> "" And MyOrder(2) = 2 Then
                If MsgBox(String.Format("{0} is in this configuration{1}{1}OK - Close this config", MyOrder(80), vbCrLf)) = MsgBoxResult.Ok Then
                    ' With logoutOnClose False, FormClosing neither saves nor marks the
                    ' configuration inactive, so the other holder keeps it.
                    logoutOnClose = False
                    Close()
                    Exit Sub
                End If
            End If
            ' Marks this configuration as in use; FormClosing clears the mark through
            ' dbConfigInactive.
            dbConfigActive(SerialNum)
            customer = dbCustomer(MyOrder(4))
            AtlanticConfigOpen(myConfig)
            ' Slot 42 holding "1" restores the fab-door tick after the configuration file is
            ' loaded.
            If MyOrder(42) = "1" And Not ckFabDoor.Checked Then ckFabDoor.Checked = True
            tCust1.Text = MyOrder(4)
            tLoc.Text = MyOrder(3)
            tPO.Text = MyOrder(5)
            tBuilder.Text = MyOrder(6)
            ' Display runs before the status check so the shared options match the loaded
            ' configuration. StatusOK_toMaintain then decides from slot 2 whether editing is
            ' allowed.
            Display()
            StatusOK_toMaintain()
            If MyOrder(18) <> "" Then MsgBox(MyOrder(18), MsgBoxStyle.Information, "ATTENTION: Order Notes")
        Else
            ' A new order takes the next serial. The "new" tag makes the first saveThis insert a
            ' row rather than update one.
            dbNextSerial()
            MyOrder = newOrder(SerialNum)
            ssSerial.Text = SerialNum
            ssSerial.Tag = "new"
            OK_toMaintain = True
        End If
        If inhouse Then
            ' In-house users with no customer pick one first, then answer the NORREVO dialog. The
            ' tick is copied into the dialog and read back before Dispose resets it.
            If tCust1.Text = "" Then
                selectCustomer()
                frmNORREVO.ckNORREVO.Checked = ckNORREVO.Checked
                frmNORREVO.ShowDialog()
                ckNORREVO.Checked = frmNORREVO.ckNORREVO.Checked
                frmNORREVO.Dispose()
            Else
                customer = dbCustomer(tCust1.Text)
            End If
        Else
            ' Outside users are fixed to their own account and location.
            ckFabDoor.Visible = False
            mnuToDirect.Visible = False
            mnuCustomer.Visible = False
            tCust1.Text = MyUser(7)
            tCust1.Enabled = False
            tLoc.Text = MyUser(5)
            tLoc.Enabled = False
            If tCust1.Text <> "" Then customer = dbCustomer(tCust1.Text)
            lblMultiplier.Visible = RoleIsCustomer()
            txtMultiplier.Visible = RoleIsCustomer()
            If RoleIsCustomerNet() And txtMultiplier.Text = "1" Then txtMultiplier.Text = ""
        End If
        ' Runs for both user kinds, with customer loaded by whichever branch above applied.
        AdjustCustomerPricesToList(customer(10))
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
        ' The order record takes the customer and location now shown, including the fixed values
        ' given to outside users.
        MyOrder(4) = tCust1.Text
        MyOrder(3) = tLoc.Text
        mnuDefaults.Visible = ProgrammerMe()
        ' Submit is decided only after the customer box is final, since StatusOK_toSubmit rejects
        ' some customer numbers.
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        Display()
        ' A linked project blocks submitting and conversion; admins and CSRs with flag 23 get the
        ' quote and project detail back.
        Project = dbProject(SerialNum)
        If Project(0) <> "" Then
            mnuSubmit.Enabled = False
            mnuToDirect.Enabled = False
            If RoleIsAdmin() Or (RoleIsCSR() And MyUser(23) = "1") Then
                btnQuote.Enabled = True
                btnProject.Visible = True
                ' Opens the project dialog right away, so a saved change relocks the form before
                ' the user edits.
                ShowProjectDetail()
            End If
        End If
    End Sub

    Private Sub loadDefaults()
        ckNORREVO.Checked = optNORREVO
        ' Colour, glass and door start with no choice, so the user must pick them. The top, base,
        ' butt-glazing and handle controls take the current shared option values rather than fixed
        ' indices.
        cmbColor.SelectedIndex = -1
        cmbGlass.SelectedIndex = -1
        cmbDoor.SelectedIndex = -1
        cmbDrStrike.SelectedIndex = 0
        cmbTop.SelectedIndex = AtlTopOpt
        cmbCurb.SelectedIndex = 0
        cmbBaseL.SelectedIndex = AtlBaseOptL
        cmbBaseR.SelectedIndex = AtlBaseOptR
        cmbAWL.SelectedIndex = 0
        cmbAWR.SelectedIndex = 0
        ckButtGlaze.Checked = AtlButtGlazed
        cmbHandle.SelectedIndex = optHandle
        txtTotal.Text = "0"
        ckHandleLeft.Checked = False
        lblLW.Text = "Plumb"
        lblRW.Text = "Plumb"
    End Sub

    Private Sub frmAtlantic_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Help errors mean the order cannot be saved, so the user may keep the form open;
        ' answering No cancels the close.
        If hasErrors(False) Then
            If MsgBox("Close Without Saving", MsgBoxStyle.YesNo, "Atlantic Series") = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        Else
            ' saveThis(False) asks before saving, and only when logoutOnClose is still set.
            If logoutOnClose Then saveThis(False)
        End If
        If logoutOnClose Then dbConfigInactive(SerialNum)
        ' Cleared so the next opening starts a new order.
        SerialNum = 0
        AtlanticReset()
        ' The lookup tables are dropped, and frmLoaded is cleared, so Display stays inert until
        ' the next Shown.
        NS_Parts = Nothing
        GridPrices = Nothing
        custPrice = Nothing
        frmLoaded = False
        Loading = False
    End Sub

    Private Function newOrder(serial As String) As String()
        ' 87 slots, 0 to 86. Only those set here get values; the rest stay Nothing, which VB
        ' string comparison treats as equal to "".
        Dim tempOrder(86) As String
        tempOrder(0) = serial
        tempOrder(4) = tCust1.Text
        tempOrder(3) = tLoc.Text
        ' Status 1 is the state StatusOK_toMaintain treats as editable for any non-production
        ' role.
        tempOrder(2) = 1
        tempOrder(5) = ""
        tempOrder(6) = ""
        tempOrder(15) = ""
        tempOrder(18) = ""
        Return tempOrder
    End Function

    Private Sub setForm_OK_toMaintain()
        btnSave.Enabled = OK_toMaintain
        pnlSizes.Enabled = OK_toMaintain
        pnlOptions.Enabled = OK_toMaintain
        mnuCustomer.Enabled = OK_toMaintain
        mnuDefaults.Enabled = OK_toMaintain
        mnuOptions.Enabled = OK_toMaintain
        mnuSettings.Enabled = OK_toMaintain
        btnDefault.Enabled = OK_toMaintain
        ' The fab-door box follows OK_toSubmit instead of the maintain flag.
        ckFabDoor.Enabled = OK_toSubmit()
        btnQuote.Enabled = OK_toMaintain
        ' A locked order keeps the quote button while no quote is attached yet.
        If Not btnQuote.Enabled And Not quoteAttached(SerialNum) Then btnQuote.Enabled = True
    End Sub

    Private Sub StatusOK_toMaintain()
        ssStatus.Text = Status_toString(MyOrder(2), MyOrder(68))
        ' Production roles are locked and lose Save As and Direct conversion whatever the status.
        ' Status 1 or an allowed change after ordering unlocks the order, and status 8 unlocks it
        ' for admins only.
        If RoleIsProduction() Then
            OK_toMaintain = False
            mnuSaveAs.Visible = False
            mnuToDirect.Visible = False
        ElseIf MyOrder(2) = 1 OrElse allowChangeAfterOrder() Then
            OK_toMaintain = True
        ElseIf MyOrder(2) = 8 And RoleIsAdmin() Then
            OK_toMaintain = True
        Else
            OK_toMaintain = False
            MsgBox("This configuration is not in a status that can be maintained" & vbNewLine & "However, you may create a new configuration from this instance", MsgBoxStyle.Information)
            ' For status 4, admins and CSRs whose user flag 21 is "1" get the revise-date button.
            If MyOrder(2) = 4 Then If RoleIsAdmin() Or (RoleIsCSR() And MyUser(21) = "1") Then btnReviseDate.Visible = True
        End If
        setForm_OK_toMaintain()
    End Sub

    ''' <summary>
    ''' An empty customer, or customer 1, 3 or 10, can never submit, whatever the status allows.
    ''' </summary>
    Private Function StatusOK_toSubmit() As Boolean
        ' Refreshes the status text as a side effect. The result is set by assigning to the
        ' function name, so the customer check below can still override it with False.
        ssStatus.Text = Status_toString(MyOrder(2), MyOrder(68))
        If inhouse Then
            StatusOK_toSubmit = OK_toSubmit() OrElse (MyOrder(2) = 8 And RoleIsAdmin())
        Else
            ' Outside users may submit only in status 1 or 10, and only when their role allows
            ' submitting.
            StatusOK_toSubmit = (MyOrder(2) = 1 Or MyOrder(2) = 10) AndAlso RoleIsCustomerCanSubmit()
        End If
        If tCust1.Text = "" Or tCust1.Text = "1" Or tCust1.Text = "3" Or tCust1.Text = "10" Then Return False
    End Function

    ''' <summary>
    ''' Tallest door of the chosen style.
    ''' </summary>
    Private Function getMaxHeight() As Single
        If AtlDoorOpt = AtlDoorOpts.Framed Or AtlDoorOpt = AtlDoorOpts.FramedCP Then Return 86
        Return 84
    End Function

    Private Sub saveThis(Optional silent As Boolean = False)
        ' The configuration is written to this temp file first, then inserted or updated from it.
        Dim tmpFile As String = tmpPath & SerialNum.ToString & ".xml"
        ' A locked or unsaved-serial order skips this branch. When the user answers No on an
        ' editable order, nothing is saved and the ElseIf below does not run.
        If SerialNum > 0 And OK_toMaintain Then
            If silent OrElse MsgBox("Save Changes", MsgBoxStyle.YesNo, "Atlantic Series") = MsgBoxResult.Yes Then
                ' A help box flagged ERRORS, or a missing BOM, ends the save without a message.
                If InStr(txtHelp.Text, "ERRORS") Then Exit Sub
                If unitBOM Is Nothing Then Exit Sub
                ' A status changed elsewhere is not overwritten; the help box reports it.
                Dim order() As String = dbConfig(SerialNum)
                ' When no stored status comes back, the comparison is skipped and the save goes
                ' on.
                If order(2) IsNot Nothing AndAlso MyOrder(2) <> order(2) Then
                    Dim msg0 As String = String.Format("! Status changed to {0} by {1} at {2}", Status_toString(order(2), order(68)), order(9), order(10))
                    txtHelp.Text = String.Format("ERRORS{0}{1}", vbCrLf, msg0)
                    Exit Sub
                End If
                AtlanticConfigSave(tmpFile)
                ' First save of a new order: insert, mark active, and clear the tag so later saves
                ' update the same row.
                If ssSerial.Tag = "new" Then
                    dbConfigInsert(SerialNum, tmpFile, "Atlantic Series", "")
                    dbConfigActive(SerialNum)
                    ssSerial.Tag = ""
                Else
                    dbConfigUpdate(SerialNum, tmpFile)
                End If
                dbConfigUpdateCustomer(SerialNum, tLoc.Text, tCust1.Text, tPO.Text, tBuilder.Text)
                updateUnitDetails()
                SaveBOM(SerialNum, "Atlantic")
                SaveGlass(SerialNum, True)
                PB1.Image = Camera.Bmp
                SaveImage(SerialNum, PB1.Image)
                ' Reloads the order record so MyOrder matches what the database now holds.
                MyOrder = dbConfig(SerialNum)
            End If
        ElseIf Not MyOrder(2) = 1 Then
            SaveGlass(SerialNum, OK_toMaintain)
            PB1.Image = Camera.Bmp
            SaveImage(SerialNum, PB1.Image)
        End If
    End Sub

    Private Sub updateUnitDetails(Optional serial As Long = 0)
        ' Defaults to the current order; saveAsDirectGlass passes the new Direct serial instead.
        If serial = 0 Then serial = SerialNum
        Dim color As String = cmbColor.Text
        Dim glass As String = cmbGlass.Text
        Dim NORREVO As String = IIf(ckNORREVO.Checked, "1", "0")
        Dim stock As String = IIf(lblIsStock.Text = "Stock Door", "1", "0")
        Dim fabDoor As String = IIf(ckFabDoor.Checked, "1", "0")
        Dim ripFlag As String = IIf(hasRip, "1", "0")
        Dim thisVill As String = IIf(theVill, "1", "0")
        Dim Theme As String = IIf(AtlDoorOpt = AtlDoorOpts.Framed Or AtlDoorOpt = AtlDoorOpts.FramedCP, "FM", "S4")
        Dim hingeSide As String = ""
        Dim Thick As String = "0", Thick2 As String = "0", Count As String = "0"

        ' A powder-coat colour whose text lacks "PC" is stored with the "PC_" prefix added.
        If PowderCoat(color) And InStr(color, "PC") = 0 Then color = "PC_" & color
        ' Glass-only units store no colour; hardware-only and knocked-down door-and-panel units
        ' store "KD" as the glass.
        If optGlazedKD = "Glass Only" Then color = ""
        If optGlazedKD = "Hardware Only" Or optGlazedKD = "KD Door KD Panel" Then glass = "KD"
        If Not noDoor Then
            ' The hinge is on the side opposite the handle. Without a door the hinge side stays
            ' empty.
            If optHandleLocation = iLoc.iLeft Then hingeSide = "Hinge Right"
            If optHandleLocation = iLoc.iRight Then hingeSide = "Hinge Left"
        End If

        If hasCustomGlass(unitBOM) Then
            ' Starts at "T" and becomes "H" when any TEMP line holds a TG-38 or TG-12 part. For
            ' example, a TG-38 line of Qty 2 adds 2 to Thick and sets "H".
            heavy = "T"
            unit = IIf(optGlazedKD = "Complete Unit" Or optGlazedKD = "Glazed Door KD Panel" Or optGlazedKD = "Door Only", "U", "G")
            Dim HF As String = "N"
            Dim thickQty As Single = 0, thick2Qty As Single = 0
            For i As Integer = 0 To unitBOM.BomItemCount - 1
                If _Left(unitBOM(i).Name, 4) = "TEMP" Then
                    For k As Integer = 0 To unitBOM(i).ItemCount - 1
                        Dim part As String = unitBOM(i)(k).Part
                        If InStr(part, "TG-38") > 0 Or InStr(part, "TG-12") > 0 Then
                            thickQty += unitBOM(i)(k).Qty : heavy = "H"
                        End If
                        If InStr(part, "TG-14") > 0 Or InStr(part, "TG-316") > 0 Then thick2Qty += unitBOM(i)(k).Qty
                        ' InStr matches anywhere in the part number, so any part containing one of
                        ' these codes marks the unit "F" for fabrication.
                        If InStr(part, "EFP") > 0 Or InStr(part, "EM") > 0 Or InStr(part, "NH") > 0 Or InStr(part, "NF") > 0 Or InStr(part, "HS") > 0 _
                            Or InStr(part, "HC") > 0 Or InStr(part, "EHP") > 0 Or InStr(part, "NC") > 0 Or InStr(part, "RADIUS") > 0 Then HF = "F"
                    Next
                End If
            Next
            fab = HF
            Thick = CStr(thickQty) : Thick2 = CStr(thick2Qty) : Count = PanelCount().ToString
        Else
            ' No custom glass: heavy, unit and fab are cleared, and the thickness and count values
            ' stay "0".
            heavy = "" : unit = "" : fab = ""
        End If
        dbConfigUpdateDetails(serial, color, glass, txtDH.Text, NORREVO, stock, fabDoor, heavy, unit, fab, Thick, Thick2, Count, Theme, hingeSide, ripFlag, thisVill, CStr(unitBOM.Qty), BomWeight(unitBOM), "", prodDetail())
    End Sub

    Private Sub saveAsDirectGlass()
        ' Same error gate as saveThis. Colours starting "PC" stop the conversion before anything
        ' is written.
        If InStr(txtHelp.Text, "ERRORS") Then Exit Sub
        If _Left(cmbColor.Text, 2) = "PC" Then
            MsgBox("Powder Coated color options are not translatable to Direct Glass", MsgBoxStyle.OkCancel, "Error")
            Exit Sub
        End If
        Dim why As String = "This will convert the configuration into a Direct Order consisting of " &
                            "a list of hardware and a list of glass requirments"
        If MsgBox(why, MsgBoxStyle.OkCancel, "Are You Sure ?") = MsgBoxResult.Cancel Then Exit Sub
        ' The current order is saved silently first. This writes only when it is editable.
        saveThis(True)
        Dim newSerial As Long = dbGetNextSerial()
        Dim saveAsFile As String = tmpPath & newSerial & ".xml"
        If newSerial > 0 Then
            ' The description is held aside and blanked while the new order is built, then
            ' restored afterwards.
            Dim tmpDescription As String = modifiedDescription
            modifiedDescription = ""
            Dim UItems As New tDirect
            Dim alHdw As New List(Of hdwItem)
            Dim alGls As New List(Of glsLite)
            ' Setup and door groups become hardware lines, glass groups become lites.
            For i As Integer = 0 To unitBOM.BomItemCount - 1
                If isSetup(unitBOM(i).Name) Or isDoorAssy(unitBOM(i).Name) Then
                    For j As Integer = 0 To unitBOM(i).ItemCount - 1
                        Dim oHdw As New hdwItem
                        oHdw.part = unitBOM(i)(j).Part
                        oHdw.desc = unitBOM(i)(j).Desc
                        oHdw.quantity = Math.Round(unitBOM(i)(j).Qty, 3)
                        oHdw.UOM = unitBOM(i)(j).Uom
                        SeparateDescriptionForDirectOrder(unitBOM(i)(j), oHdw, cmbColor.Text)
                        alHdw.Add(oHdw)
                    Next
                ElseIf _Left(unitBOM(i).Name, 1) = "T" Or _Left(unitBOM(i).Name, 1) = "S" Then
                    alGls.Add(unitBOM(i).GlassLite)
                End If
            Next
            UItems.hardware = alHdw.ToArray
            UItems.panels = alGls.ToArray
            DirectConfigSave(saveAsFile, UItems)
            ' The source serial is passed with the insert, linking the Direct order to this one.
            dbConfigInsert(newSerial, saveAsFile, "Direct Glass", SerialNum)
            dbConfigUpdateCustomer(newSerial, tLoc.Text, tCust1.Text, tPO.Text, tBuilder.Text)
            updateUnitDetails(newSerial)
            ' Builds the Direct BOM from the two lists before SaveBOM stores a BOM under the new
            ' serial.
            CalculateDirectGlassBOM(UItems)
            SaveBOM(newSerial, "Direct")
            Dim attachmessage As String = ""
            If dbl(dbAttachCount(SerialNum)) > 0 Then
                dbCopyAttachments(SerialNum, newSerial)
                attachmessage = " with Attachments included"
            End If
            ' Orders in status 4 or 5 keep their status and lock state. Any other status is marked
            ' converted and the form locks.
            If MyOrder(2) <> 4 And MyOrder(2) <> 5 Then
                dbConfigUpdateStatusConverted(SerialNum, newSerial)
                OK_toMaintain = False
                setForm_OK_toMaintain()
            End If
            MsgBox("This order has been converted to a Direct Glass order" & attachmessage & vbNewLine _
                   & "New Serial number is : " & newSerial, MsgBoxStyle.Information, newSerial & " Created")
            ' Slot 74 keeps the new Direct serial in the in-memory record.
            MyOrder(74) = newSerial
            modifiedDescription = tmpDescription
        End If
        Display()
    End Sub

    Private Sub btnQuote_Click(sender As Object, e As EventArgs) Handles btnQuote.Click
        ' createPdf saves first and returns "" when errors or the project status block the quote.
        createPdf(mPdfCreate.pdfs.Quote, True)
    End Sub

    Private Sub btnProject_Click(sender As Object, e As EventArgs) Handles btnProject.Click
        ShowProjectDetail()
    End Sub

    Private Sub saveQuotePdf(show As Boolean)
        Dim file As String = createPdf(mPdfCreate.pdfs.Quote, show)
        Dim path As String = tmpPath & QEC_Quote
        ' The fixed-name temp copy is deleted first, since CopyFile without overwrite fails on an
        ' existing file. The copy is then attached and the menu count refreshed.
        _kill(path)
        My.Computer.FileSystem.CopyFile(file, path)
        dbAttachInsert(SerialNum, path)
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
    End Sub

    Private Sub addQuoteData(ByRef myData() As String, ByVal val As String)
        ' Grows the array by one. Starting from an empty myData(-1), UBound is -1, so the first
        ' value lands in slot 0.
        Dim N As Integer = UBound(myData)
        ReDim Preserve myData(N + 1)
        myData(N + 1) = val
    End Sub

    Private Function collectQuoteData() As String()
        Dim myData(-1) As String
        With unitBOM
            For i As Integer = 0 To .BomItemCount - 1
                For j As Integer = 0 To .Item(i).ItemCount - 1
                    ' Takes descriptions of parts whose text before the first dash is "HA". A part
                    ' with no dash is compared whole.
                    If Split(.Item(i)(j).Part, "-")(0) = "HA" Then addQuoteData(myData, .Item(i)(j).Desc)
                Next
            Next
        End With
        If Not noDoor Then
            addQuoteData(myData, "Door: " & cmbDoor.Text)
            addQuoteData(myData, "Door Strike: " & cmbDrStrike.Text)
        End If
        addQuoteData(myData, "Top: " & cmbTop.Text)
        If AtlCurbOpt = AtlCurbOpts.Dam Then
            addQuoteData(myData, "Door Dam: Half Moon Threshold")
        ElseIf AtlCurbOpt = AtlCurbOpts.Full Then
            addQuoteData(myData, "Full Curb Threshold")
        ElseIf AtlCurbOpt = AtlCurbOpts.Lip Then
            addQuoteData(myData, "Door Adjusted for 1/4"" Lip")
        End If
        If ckButtGlaze.Checked Then addQuoteData(myData, "Aquarium Corners")
        If curbLeveler Then addQuoteData(myData, String.Format("Curb Leveler ripped to {0}", curbLevelVal))
        If optNORREVO Then addQuoteData(myData, "NORREVO Glass Protection")
        Return myData
    End Function

    Private Function collectQuotePrice() As String
        ' NORREVO cost is one T-NORREVO-CUBE price per panel.
        Dim panelcost As Single = PanelCount() * getItemPrice("T-NORREVO-CUBE")
        If RoleIsCustomerList() Or RoleIsCustomerNet() Then
            ' For list or net customers with a numeric price and multiplier, the price is scaled
            ' and the multiplier doubles as the NORREVO discount. For example, 1000 with
            ' multiplier 0.5 gives 500, and the NORREVO share is panelcost times 0.5.
            If IsNumeric(lblPrice.Text) And IsNumeric(txtMultiplier.Text) Then
                Return norrevoDifference(dbl(lblPrice.Text) * dbl(txtMultiplier.Text), panelcost, dbl(txtMultiplier.Text))
            ElseIf RoleIsCustomerList() Then
                Return norrevoDifference(dbl(lblPrice.Text), panelcost, 1)
            Else
                Return norrevoDifference(unitBOM.BomNetPrice, panelcost, 0)
            End If
        ElseIf MyOrder(2) = 10 Then
            Return norrevoDifference(dbl(MyOrder(21)), panelcost, 0)
        Else
            Return norrevoDifference(unitBOM.BomNetPrice, panelcost, 0)
        End If
    End Function

    ''' <summary>
    ''' The price with the NORREVO share shown the other way: without it when it is included, with it
    ''' when it is not. An explicit discount is marked with "*".
    ''' </summary>
    Private Function norrevoDifference(thisprice As Single, DFIamount As Single, Optional discount As Single = 0.0) As String
        ' A discount of 0 means the BOM discount applies, with no star. For example, price 500,
        ' NORREVO amount 120, discount 0.5 and NORREVO on give "500.00 ( 440.00 without NORREVO
        ' )*".
        Dim discountValue As Single = IIf(discount = 0, unitBOM.Discount, discount)
        Dim starDiscount As String = IIf(discount = 0, "", "*")
        If optNORREVO Then
            Return thisprice.ToString("#.00") & " ( " & (thisprice - DFIamount * discountValue).ToString("#.00") & " without NORREVO )" & starDiscount
        Else
            Return thisprice.ToString("#.00") & "  ( " & (thisprice + DFIamount * discountValue).ToString("#.00") & " with NORREVO )" & starDiscount
        End If
    End Function

    ''' <summary>
    ''' A project quote needs the project saved with a price.
    ''' </summary>
    Private Function isProjectInGoodStatus() As Boolean
        If Project Is Nothing OrElse Project(0) = "" Then Return True
        Return MyOrder(2) = 10
    End Function

    Private Function createPdf(ByVal pdf As mPdfCreate.pdfs, Optional show As Boolean = True) As String
        ' Saving first makes the quote reflect the stored order. A blank result tells callers no
        ' PDF was made.
        saveThis(True)
        If hasErrors(False) Then Return ""
        PB1.Image = m3dPanel.Camera.Bmp
        Dim customerPoNum As String = MyOrder(14)
        Dim quoteStatus As String = IIf(MyOrder(15) = "", "not ordered", CDate_(MyOrder(19), "M/d/yy"))
        Dim myFinish As String = cmbColor.Text & " / " & cmbGlass.Text
        ' The finish line shows colour and glass, or only glass for glass-only units, or only
        ' colour for hardware-only units.
        If optGlazedKD = "Glass Only" Then
            myFinish = cmbGlass.Text
        ElseIf optGlazedKD = "Hardware Only" Then
            myFinish = cmbColor.Text
        End If
        Dim CustomerName As String = "(" & tCust1.Text & ") " & tCust2.Text
        ' Help text line breaks and sentence ends become "||" markers, and the "ATTENTION : ||"
        ' header is dropped. A leading "||" separates it from additionalNotes when both exist.
        Dim helpNotes As String = IIf(txtHelp.Text <> "", IIf(additionalNotes <> "", "||", "") & txtHelp.Text.Replace(vbCrLf, "||").Replace(". ", ". ||    ").Replace("ATTENTION : ||", ""), "")
        Dim pdfFile As String = ""
        ' Only the Quote kind builds a file; any other kind returns "".
        If pdf = mPdfCreate.pdfs.Quote Then
            If Not isProjectInGoodStatus() Then Return ""
            pdfFile = mPdfCreate.CreateQuoteSheet(SerialNum, tCust2.Text, tPO.Text, tBuilder.Text, myFinish, PB1.Image, unitBOM, "Atlantic Series Custom Ordering : ", tCust1.Text, collectQuoteData(), collectQuotePrice(), additionalNotes & helpNotes)
        End If
        ' A failure to open the viewer is ignored, so the file name is still returned.
        Try
            If show Then openLink(pdfFile)
        Catch ex As Exception
        End Try
        Return pdfFile
    End Function

    ''' <summary>
    ''' Right click on a plumb wall label edits its out-of-plumb distance, left click its outage.
    ''' </summary>
    Private Sub Plumb_MouseDown(sender As Object, e As MouseEventArgs) Handles lblLW.MouseDown, lblRW.MouseDown
        ' The tag's first character picks the side, L or R, and its last character, read in the
        ' outage branch, the direction.
        Dim HWL As String = _Left(sender.Tag, 1)
        If e.Button = MouseButtons.Right Then
            frmOutage2.Dist = IIf(HWL = "L", lblPlumbDistL.Text, lblPlumbDistR.Text)
            frmOutage2.LR = HWL
            frmOutage2.val = sender.text
            frmOutage2.ShowDialog()
            ' The edited distance goes back to the label for the side clicked, and the wall label
            ' takes the returned value.
            If HWL = "L" Then lblPlumbDistL.Text = frmOutage2.Dist Else lblPlumbDistR.Text = frmOutage2.Dist
            sender.text = frmOutage2.val
            frmOutage2.Dispose()
        Else
            frmOutage.HV = _Right(sender.Tag, 1)
            frmOutage.LR = HWL
            frmOutage.val = sender.text
            frmOutage.ShowDialog()
            sender.text = frmOutage.val
            frmOutage.Dispose()
        End If
        ' Display redraws with the new outage.
        Display()
    End Sub

    Private Sub Level_Change(sender As Object, e As EventArgs) Handles lblLev.Click
        ' Same outage dialog as a left click on a wall label, driven by this label's tag.
        frmOutage.HV = _Right(sender.Tag, 1)
        frmOutage.LR = _Left(sender.Tag, 1)
        frmOutage.val = sender.text
        frmOutage.ShowDialog()
        sender.text = frmOutage.val
        frmOutage.Dispose()
        Display()
    End Sub

    ''' <summary>
    ''' Created once and shared by the hover handlers, so no font is built per mouse event.
    ''' </summary>
    Private hoverFont As New Font("Microsoft Sans Serif", 8.0!, FontStyle.Bold Or FontStyle.Underline)
    Private plainFont As New Font("Microsoft Sans Serif", 8.0!, FontStyle.Regular)

    Private Sub labels_MouseHover(sender As Object, e As EventArgs) Handles lblLev.MouseEnter, lblLW.MouseEnter, lblRW.MouseEnter
        sender.Font = hoverFont
    End Sub

    Private Sub labels_MouseLeave(sender As Object, e As EventArgs) Handles lblLev.MouseLeave, lblLW.MouseLeave, lblRW.MouseLeave
        sender.Font = plainFont
    End Sub

End Class
