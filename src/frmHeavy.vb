Imports System.ComponentModel
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports QE_Creator.m3dPanel
Imports QE_Creator.mPacific
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHeavy
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The status-strip labels are filled from MyUser when the form is shown. ssSerial.Tag set to
    ''' "new" marks a serial that has no database row yet, so the next save inserts it instead of
    ''' updating it.
    ''' </summary>
    Friend WithEvents mnuDefaultReset As ToolStripMenuItem
    ''' <summary>
    ''' updateUnitDetails compares this label's text with "Stock Door" exactly to write the stock
    ''' flag as "1" or "0".
    ''' </summary>
    Friend WithEvents lblIsStock As Label
    Friend WithEvents lblPrice As Label
    Friend WithEvents Status1 As StatusStrip
    Friend WithEvents ssSerial As ToolStripStatusLabel
    Friend WithEvents ssStatus As ToolStripStatusLabel
    Friend WithEvents ssName As ToolStripStatusLabel
    Friend WithEvents ssRole As ToolStripStatusLabel
    Friend WithEvents ssEmail As ToolStripStatusLabel
    Friend WithEvents ssLocation As ToolStripStatusLabel
    Friend WithEvents ssAccount As ToolStripStatusLabel
    Friend WithEvents mnuSubmit As ToolStripMenuItem
    Friend WithEvents pnlInfo As Panel
    Friend WithEvents btnLoad As Button
    Friend WithEvents btnProd As Button
    Friend WithEvents btnGlass As Button
    Friend WithEvents btnLabel As Button
    Friend WithEvents btnCust As Button
    Friend WithEvents btnComb As Button
    ''' <summary>
    ''' Button7 to Button10 are the view presets handled by Set_3D_View: Button9 turns the camera to
    ''' ry -0.78, Button8 to -0.39, Button7 keeps the default 0.39 and Button10 turns it to 0.78.
    ''' </summary>
    Friend WithEvents Button7 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents btnMailDXF As Button
    ''' <summary>
    ''' Only visible while ck3Hinge is checked; options_Changed sets its visibility on every option
    ''' change.
    ''' </summary>
    Friend WithEvents txt3rd As DimensionBox
    Friend WithEvents btnMComplete As Button
    Friend WithEvents btnMailLogistics As Button

    ''' <summary>
    ''' Class-level Dim fields are Private and start at their type defaults: False, an empty Point,
    ''' zero, or Nothing for Image, String, Label and Resizer.
    ''' </summary>
    Dim frmLoaded As Boolean

    Dim mouseD As Point
    ''' <summary>
    ''' Set_3D_View resets this to 0 whenever a preset view is chosen.
    ''' </summary>
    Dim wheelP As Integer
    Dim counter As Integer

    Dim hoverimage As Image

    ''' <summary>
    ''' Starts as Nothing, so calling instance methods on it throws until it is first assigned.
    ''' </summary>
    Dim oldHeight As String

    ''' <summary>
    ''' Not declared WithEvents, so Handles clauses cannot bind to it; any event wiring for it has
    ''' to use AddHandler and RemoveHandler.
    ''' </summary>
    Dim PanelDelete As Label

    ''' <summary>
    ''' Public, so code outside this form can read and set it; it starts False.
    ''' </summary>
    Public OK_toMaintain As Boolean

    Dim rs As Resizer
    ''' <summary>
    ''' Set True when the form is shown and False only when another user already holds the
    ''' configuration. FormClosing reads it to decide whether to offer a save and whether to release
    ''' the configuration's active flag.
    ''' </summary>
    Dim logoutOnClose As Boolean

    ''' <summary>
    ''' Setting the combo indices here can raise options_Changed, but Display returns at once
    ''' because frmLoaded stays False until Shown. If the cmbHingePivot index actually changes, that
    ''' handler still rebuilds the model list through loadHardwareOptions. Selecting index 0 of the
    ''' model list then raises it again, and the back-plate list is rebuilt as well.
    ''' </summary>
    Private Sub frmHeavy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor
        ' The series' save, open and hinge code reads this form while it is open.
        heavyForm = Me
        ' These lookup tables are loaded once per open, and FormClosing sets the first two back to
        ' Nothing.
        NS_Parts = dbNS_Parts()
        custPrice = dbCustPrice()
        hinges = dbHinges()
        cmbHingePivot.SelectedIndex = 0
        cmbStdHeavy.SelectedItem = optStdHeavy
        cmbTransom.SelectedIndex = 0
        cmbHandle.SelectedIndex = 0
        cmbHole.Text = optHandleHole
        lblLev.Text = "Level"
        lblLW.Text = "Plumb"
        lblRW.Text = "Plumb"
        ' The integer 0 is assigned to the text, so the label shows "0". setPanels passes these
        ' distances to the door's outages together with the plumb labels.
        lblPlumbDistL.Text = 0
        lblPlumbDistR.Text = 0
    End Sub

    Private Sub frmHeavy_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' This must be set before Display is called below, or every redraw would return early.
        frmLoaded = True
        logoutOnClose = True
        ' MyUser is read by position: 3 is the name, 4 the role, 5 the location and 6 the email.
        ssName.Text = MyUser(3)
        ssRole.Text = Role_toString(MyUser(4))
        ssEmail.Text = MyUser(6)
        ssLocation.Text = MyUser(5)
        If SerialNum > 0 Then
            MyOrder = dbConfig(SerialNum)
            ' Status 2 with a name in field 80 means someone else has this configuration open. The
            ' form then closes with logoutOnClose False, so neither the save prompt nor
            ' dbConfigInactive runs, and the other user's active flag stays in place.
            If MyOrder(80) <> "" And CType(MyOrder(2), Double) = 2 Then
                MsgBox(MyOrder(80) & " is in this configuration" & vbCrLf & vbCrLf & "OK - Close this config")
                logoutOnClose = False
                Me.Close()
                Exit Sub
            End If
            ' The configuration is marked active for this user before its XML file is read into
            ' the shared state.
            dbConfigActive(SerialNum)
            customer = dbCustomer(MyOrder(4))
            HeavyConfigOpen(tmpPath & SerialNum.ToString & ".xml")
            tCust1.Text = MyOrder(4)
            tCust2.Text = dbCustomerName(MyOrder(4))
            tLoc.Text = MyOrder(3)
            tPO.Text = MyOrder(5)
            tBuilder.Text = MyOrder(6)
            ssStatus.Text = Status_toString(MyOrder(2), MyOrder(68))
            ' An existing configuration can be edited only while its status is 1, unless
            ' allowChangeAfterOrder permits changes after ordering.
            OK_toMaintain = MyOrder(2) = 1 OrElse allowChangeAfterOrder()
        Else
            dbNextSerial()
            ' Only the first seven entries are set: the serial, status "1" at index 2, and blanks
            ' elsewhere. The ReDim Preserve grows the array to 87 entries (0 to 86), and the new
            ' entries are Nothing, so later reads such as MyOrder(14) work without going out of
            ' range.
            MyOrder = {CStr(SerialNum), "", "1", "", "", "", ""}
            ReDim Preserve MyOrder(86)
            ssSerial.Tag = "new"
            OK_toMaintain = True
            ' For in-house users a new configuration starts with the customer picker, and then the
            ' NORREVO dialog, whose checkbox is copied in before it opens and back out after it
            ' closes.
            If inhouse Then
                mnuCustomer.PerformClick()
                frmNORREVO.ckNORREVO.Checked = ckNORREVO.Checked
                frmNORREVO.ShowDialog()
                ckNORREVO.Checked = frmNORREVO.ckNORREVO.Checked
                frmNORREVO.Dispose()
            End If
        End If
        ' Runs for both paths, but only when a customer record exists, either loaded from the
        ' order or chosen in the picker.
        If customer IsNot Nothing Then AdjustCustomerPricesToList(customer(10))
        ssSerial.Text = SerialNum
        btnSave.Enabled = OK_toMaintain
        ' The menu caption carries the live attachment count, and it is refreshed the same way
        ' after the attachments dialog and after createNew.
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
        Display()
    End Sub

    Private Sub frmHeavy_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' As frmPacific: with errors the user may close without saving, otherwise a close saves.
        If hasErrors(True) Then
            If MsgBox("Close Without Saving", MsgBoxStyle.YesNo, "Pacific Series - Heavy Glass") = MsgBoxResult.No Then
                ' Cancelling leaves the form open with all shared state untouched, because the
                ' reset steps below are skipped.
                e.Cancel = True
                Exit Sub
            End If
        ElseIf logoutOnClose Then
            ' Passing False makes saveThis ask "Save Changes" first, so the user can still decline
            ' to save.
            saveThis(False)
        End If
        ' The reset that follows clears the series' shared globals so the next configuration form
        ' starts empty. heavyForm is set to Nothing so other code no longer reaches this closed
        ' form.
        If logoutOnClose Then dbConfigInactive(SerialNum)
        SerialNum = 0
        HeavyReset()
        heavyForm = Nothing
        NS_Parts = Nothing
        custPrice = Nothing
        frmLoaded = False
        Loading = False
    End Sub

    ''' <summary>
    ''' Silent saves, such as the one before a PDF is made, skip the prompt. The guard uses Or, so
    ''' hasErrors(True) is evaluated even when an earlier condition already stops the save; being
    ''' silent, it shows no message.
    ''' </summary>
    Private Sub saveThis(Optional ByVal silent As Boolean = True)
        Dim fn As String = tmpPath & SerialNum.ToString & ".xml"
        If SerialNum = 0 Or Not OK_toMaintain Or unitBOM Is Nothing Or hasErrors(True) Then Exit Sub
        If Not silent AndAlso MsgBox("Save Changes", MsgBoxStyle.YesNo, "Pacific Series - Heavy Glass") = MsgBoxResult.No Then Exit Sub
        HeavyConfigSave(fn)
        ' The first save of a new serial inserts its row and marks it active, then clears the tag
        ' so that every later save takes the update branch.
        If ssSerial.Tag = "new" Then
            dbConfigInsert(SerialNum, fn, "Pacific Series", "")
            dbConfigActive(SerialNum)
            ssSerial.Tag = ""
        Else
            dbConfigUpdate(SerialNum, fn)
        End If
        ' The sheet data is written after the row exists: customer fields, unit details, BOM,
        ' glass and the current 3D picture.
        dbConfigUpdateCustomer(SerialNum, tLoc.Text, tCust1.Text, tPO.Text, tBuilder.Text)
        updateUnitDetails()
        SaveBOM(SerialNum, "Pacific")
        SaveGlass(SerialNum, True)
        SaveImage(SerialNum, PB1.Image)
        ' MyOrder is reloaded from the database so that fields the PDF code reads, such as 14, 15,
        ' 19, 20 and 35, reflect the saved row.
        MyOrder = dbConfig(SerialNum)
    End Sub

    ''' <summary>
    ''' The unit's details, derived as frmPacific's save derives them. This form has no fab door or two point box.
    ''' </summary>
    Private Sub updateUnitDetails()
        Dim color As String = cmbColor.Text
        Dim glass As String = cmbGlass.Text
        Dim NORREVO As String = IIf(ckNORREVO.Checked, "1", "0")
        Dim stock As String = IIf(lblIsStock.Text = "Stock Door", "1", "0")
        Dim hingeOpt As String = "H3", jamb As String = ""
        Dim heavy As String = "", unit As String = "", fab As String = ""
        Dim Thick As String = "0", Thick2 As String = "0", Count As String = "0"
        ' A powder-coat colour gets a "PC_" prefix unless "PC" already appears in it; for example,
        ' "Bronze" becomes "PC_Bronze" and "PC_Bronze" is left as it is.
        If PowderCoat(color) And InStr(color, "PC") = 0 Then color = "PC_" & color
        ' The hinge option defaults to "H3". A heavy-duty hinge on a "1/2 Unit" gives "H2", and a
        ' deluxe hinge gives "S2" for "1/2 Unit" and "S3" otherwise.
        If HngType = HingeTypes.HeavyDutyHinge And optOptionGL = "1/2 Unit" Then hingeOpt = "H2"
        If HngType = HingeTypes.DeluxeHinge Then hingeOpt = IIf(optOptionGL = "1/2 Unit", "S2", "S3")
        ' A glass-only order carries no colour, and a hardware-only order records its glass as
        ' "KD".
        If optGlazedKD = "Glass Only" Then color = ""
        If optGlazedKD = "Hardware Only" Then glass = "KD"
        ' With no door, jamb stays blank.
        If Not noDoor Then jamb = IIf(HingeLocation() = iLoc.iRight, "Hinge Right", "Hinge Left")
        ' Without custom glass the heavy, unit and fab fields stay blank and the thickness and
        ' count fields stay "0".
        If hasCustomGlass(unitBOM) Then
            heavy = "H"
            unit = IIf(optGlazedKD = "Complete Unit", "U", "G")
            fab = "N"
            Dim thickQty As Single = 0, thick2Qty As Single = 0
            For i As Integer = 0 To unitBOM.BomItemCount - 1
                ' Only BOM items whose name starts with "TEMP" are scanned. Part numbers are
                ' matched as substrings, so any part containing one of the listed markers turns
                ' fab from "N" into "F".
                If _Left(unitBOM(i).Name, 4) = "TEMP" Then
                    For k As Integer = 0 To unitBOM(i).ItemCount - 1
                        Dim part As String = unitBOM(i)(k).Part
                        ' Quantities are summed by thickness group. For example, TEMP lines with a
                        ' TG-38 part of qty 2 and a TG-14 part of qty 1 give Thick "2" and Thick2
                        ' "1".
                        If InStr(part, "TG-38") > 0 Or InStr(part, "TG-12") > 0 Then thickQty += unitBOM(i)(k).Qty
                        If InStr(part, "TG-14") > 0 Or InStr(part, "TG-316") > 0 Then thick2Qty += unitBOM(i)(k).Qty
                        If InStr(part, "EFP") > 0 Or InStr(part, "EM") > 0 Or InStr(part, "NH") > 0 Or InStr(part, "NF") > 0 Or InStr(part, "HS") > 0 Or InStr(part, "HC") > 0 Or InStr(part, "EHP") > 0 Or InStr(part, "NC") > 0 Or InStr(part, "RADIUS") > 0 Then fab = "F"
                    Next
                End If
            Next
            Thick = CStr(thickQty) : Thick2 = CStr(thick2Qty) : Count = PanelCount().ToString
        End If
        ' The literal "0" values fill the fields this form has no control for, and the
        ' customer-level field is left blank.
        dbConfigUpdateDetails(SerialNum, color, glass, txtUH.Text, NORREVO, stock, "0", heavy, unit, fab, Thick, Thick2, Count, hingeOpt, jamb, "0", "0", CStr(unitBOM.Qty), BomWeight(unitBOM), "", prodDetail())
    End Sub

    ''' <summary>
    ''' A copy of this configuration under the next serial number, saved as new on the next save.
    ''' </summary>
    Private Sub createNew()
        If MsgBox("Are you sure you want to create a new configuraton like this one?", MsgBoxStyle.YesNo, "Create New") = MsgBoxResult.No Then Exit Sub
        ' The current serial's active flag is released before the form switches to the new serial.
        ' Attachments are copied only when the count is above zero.
        dbConfigInactive(SerialNum)
        Dim nextSerial As Long = dbGetNextSerial()
        If dbl(dbAttachCount(SerialNum)) > 0 Then dbCopyAttachments(SerialNum, nextSerial)
        SerialNum = nextSerial
        ssSerial.Tag = "new"
        ssSerial.Text = SerialNum
        OK_toMaintain = True
        btnSave.Enabled = True
        ' The copy keeps the location and customer number at indexes 3 and 4 and starts at status
        ' 1. Nothing is written to the database until the next save inserts the row, because the
        ' tag is now "new".
        MyOrder = {CStr(SerialNum), "", "1", tLoc.Text, tCust1.Text, "", ""}
        ReDim Preserve MyOrder(86)
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
        Display()
    End Sub

    Private Sub options_Changed(sender As Object, e As EventArgs) Handles cmbColor.SelectedIndexChanged, cmbGlass.SelectedIndexChanged,
        cmbOptionGL.SelectedIndexChanged, cmbOptionTop.SelectedIndexChanged, cmbPanelInstallB.SelectedIndexChanged, cmbPanelInstallW.SelectedIndexChanged,
        cmbHingePivot.SelectedIndexChanged, cmbStdHeavy.SelectedIndexChanged, cmbHngPivModel.SelectedIndexChanged, cmbBackPlate.SelectedIndexChanged,
        cmbTransom.SelectedIndexChanged, cmbHandle.SelectedIndexChanged, cmbHole.SelectedIndexChanged, ck3Hinge.CheckedChanged, ckAdj.CheckedChanged,
        ckAlt.CheckedChanged, ckHook.CheckedChanged, ckHandleLeft.CheckedChanged, ckNORREVO.CheckedChanged
        ' These three options are mirrored into their globals only when their own control changes.
        ' Door type and glass thickness are refreshed from their combos on every change.
        If sender Is ckNORREVO Then optNORREVO = ckNORREVO.Checked
        If sender Is cmbTransom Then optTransom = cmbTransom.SelectedIndex
        If sender Is cmbHole Then optHandleHole = cmbHole.Text
        DrType = cmbHingePivot.SelectedIndex
        GlassThick = cmbOptionGL.SelectedIndex
        txt3rd.Visible = ck3Hinge.Checked
        ' loadingDefaultHinge blocks these list rebuilds while defaults are being applied.
        ' Otherwise a hinge/pivot or standard/heavy change rebuilds the model list, and its forced
        ' selection raises this handler again with cmbHngPivModel as sender, which in turn
        ' rebuilds the back-plate list.
        If (sender Is cmbHingePivot Or sender Is cmbStdHeavy) And Not loadingDefaultHinge Then loadHardwareOptions()
        If sender Is cmbHngPivModel And Not loadingDefaultHinge Then LoadBackPlateOptions()
        Display()
    End Sub

    ''' <summary>
    ''' Dimension boxes redraw when they lose focus rather than on every keystroke, so a half-typed
    ''' value is never drawn.
    ''' </summary>
    Private Sub text_Leave(sender As Object, e As EventArgs) Handles txtTotal.LostFocus, txtDW.LostFocus, txtDH.LostFocus, txtUH.LostFocus,
        txtPS.LostFocus, txtPE.LostFocus, txtPB.LostFocus, txtTB.LostFocus, txt3rd.LostFocus, tPO.Leave, tBuilder.Leave
        Display()
    End Sub

    ''' <summary>
    ''' Does nothing before the form is shown or while shared loading is in progress. The combo
    ''' selections are copied into the option globals first because setPanels reads them. The panel
    ''' rebuild then has to come before draw3d, which renders the rebuilt Shower.
    ''' </summary>
    Sub Display()
        If frmLoaded = False Or Loading Then Exit Sub
        optHDColor = cmbColor.SelectedItem
        optGLColor = cmbGlass.SelectedItem
        optOptionGL = cmbOptionGL.SelectedItem
        optOptionTop = cmbOptionTop.SelectedItem
        optPanelInstallB = cmbPanelInstallB.SelectedItem
        optPanelInstallW = cmbPanelInstallW.SelectedItem
        ActivePanelDisplay()
        lblHingeInfo.Text = lookupHingeInfo()
        ' lblFab keeps its previous text when hingeFab is blank.
        If hingeFab <> "" Then lblFab.Text = hingeFab
        setPanels()
        draw3d()
        liveFeedback()
    End Sub

    ''' <summary>
    ''' Each call creates a fresh bitmap sized to PB1, so the render follows the picture box's
    ''' current size. The camera distance is set only when Z is 0, giving the first draw a Z of 9 ×
    ''' 500 = 4500. Later draws keep whatever position the view controls have set.
    ''' </summary>
    Private Sub draw3d()
        With m3dPanel.Camera
            .PictureBoxName = PB1.Name
            .Bmp = New Bitmap(PB1.Width, PB1.Height, System.Drawing.Imaging.PixelFormat.Format32bppRgb)
            .GBuf = Graphics.FromImage(.Bmp)
            .Hdl = PB1.CreateGraphics
            .FOV = 500
            If .Z = 0 Then .Z = .FOV * 9
            .cWidth = PB1.Width
            .cHeight = PB1.Height
        End With
        m3dShower.Draw(m3dPanel.Shower)
        PB1.Image = m3dPanel.Camera.Bmp
    End Sub

    ''' <summary>
    ''' InStr returns the match position, and any position other than 0 converts to True. The help
    ''' text is therefore the single source for whether the configuration may be saved or exported.
    ''' </summary>
    Private Function hasErrors(Optional silent As Boolean = False) As Boolean
        ' The help box lists the errors under an "ERROR" heading.
        If InStr(txtHelp.Text, "ERROR") Then
            If Not silent Then
                MsgBox("Check the help box for identified issues", MsgBoxStyle.Critical, "Correct Errors")
            End If
            Return True
        End If
        Return False
    End Function

    Private Sub Reset_Click(sender As Object, e As EventArgs) Handles Reset.Click
        m3dPanel.Camera.X = 0
        m3dPanel.Camera.Y = 0
        m3dPanel.Camera.rx = 0
        m3dPanel.Camera.ry = 0
        m3dPanel.Camera.rz = 0
        ' The home view matches draw3d's first-draw distance: 9 × FOV, which is 4500 while FOV is
        ' 500.
        m3dPanel.Camera.Z = m3dPanel.Camera.FOV * 9
        draw3d()
    End Sub

    ''' <summary>
    ''' The four view buttons turn the unit around the vertical axis: far left, left, right, far
    ''' right.
    ''' </summary>
    Private Sub Set_3D_View(sender As Object, e As EventArgs) Handles Button9.Click, Button8.Click, Button7.Click, Button10.Click
        Dim ry As Single = 0.39
        If sender Is Button9 Then ry = -0.78
        If sender Is Button8 Then ry = -0.39
        If sender Is Button10 Then ry = 0.78
        wheelP = 0
        ' The camera slides the opposite way to the turn, in steps of 300 per 0.39: ry -0.78 gives
        ' X 600, -0.39 gives 300, 0.39 gives -300 and 0.78 gives -600.
        m3dPanel.Camera.X = -ry / 0.39 * 300
        m3dPanel.Camera.Y = 0
        m3dPanel.Camera.rx = 0
        m3dPanel.Camera.ry = ry
        m3dPanel.Camera.rz = 0
        m3dPanel.Camera.Z = m3dPanel.Camera.FOV * 9
        draw3d()
    End Sub

    Private Sub btnAddPanel_Click(sender As Object, e As EventArgs) Handles btnAddLeftPanel.Click, btnAddRightPanel.Click
        ' IIf returns the array object itself, so writes through pnls land in LeftPanel or
        ' RightPanel directly.
        Dim pnls() As m3dPanel.PanelDims = IIf(sender Is btnAddLeftPanel, LeftPanel, RightPanel)
        Dim loc As m3dPanel.iLoc = IIf(sender Is btnAddLeftPanel, m3dPanel.iLoc.iLeft, m3dPanel.iLoc.iRight)
        ' The new panel goes into the first empty slot from the door outward. When every slot is
        ' filled, the message reports pnls.Length as the maximum.
        For x = 0 To UBound(pnls)
            If pnls(x) Is Nothing Then
                frmAddPanel.thisIndex = x
                frmAddPanel.thisLocation = loc
                frmAddPanel.thisTotal = txtTotal.Text
                frmAddPanel.thisDoorW = txtDW.Text
                frmAddPanel.thisDoorH = txtDH.Text
                frmAddPanel.thisUnitH = txtUH.Text
                frmAddPanel.thisLevB = lblLev.Text
                frmAddPanel.ShowDialog()
                ' A cancelled dialog leaves the slot empty, but the form is still redrawn.
                If frmAddPanel.saved Then pnls(x) = frmAddPanel.thisPanel
                frmAddPanel.Dispose()
                Display()
                Exit Sub
            End If
        Next
        MsgBox(pnls.Length & " panels to one side of the door allowed", MsgBoxStyle.Critical, "Max Panels")
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click, mnuSaveAs.Click
        createNew()
    End Sub

    Private Sub mnuReset_Click(sender As Object, e As EventArgs) Handles mnuReset.Click
        ' Clears the shared configuration and puts the level and plumb labels back to their
        ' starting text before redrawing.
        HeavyReset()
        lblLev.Text = "Level"
        lblLW.Text = "Plumb"
        lblRW.Text = "Plumb"
        Display()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click, mnuSave.Click
        If hasErrors() Then Exit Sub
        saveThis(False)
    End Sub

    Private Sub mnuExport_Click(sender As Object, e As EventArgs) Handles mnuExport.Click
        If hasErrors() Then Exit Sub
        saveHeavy()
    End Sub

    Private Sub mnuImport_Click(sender As Object, e As EventArgs) Handles mnuImport.Click
        openHeavy()
        Display()
    End Sub

    Private Sub lblLev_Click(sender As Object, e As EventArgs) Handles lblLev.Click
        ' The tag gives the side and the direction the outage dialog asks for.
        With frmOutage
            ' The tag's first character gives the side and its last character the direction the
            ' outage dialog asks about. The dialog edits val, which is copied back into the
            ' clicked label's text.
            .LR = _Left(sender.Tag, 1)
            .HV = _Right(sender.Tag, 1)
            .val = sender.Text
            .ShowDialog()
            sender.Text = .val
            .Dispose()
        End With
        Display()
    End Sub

    Private Sub ActivePanelDisplay()
        Dim ll() As Label = {lblL1, lblL2, lblL3}
        Dim rl() As Label = {lblR1, lblR2, lblR3}
        For i = 0 To 2
            ' Each label is shown only when its slot exists (the array may have fewer than three)
            ' and holds a panel.
            ll(i).Visible = i <= UBound(LeftPanel) AndAlso LeftPanel(i) IsNot Nothing
            If ll(i).Visible Then ll(i).Text = LeftPanel(i).pName
            rl(i).Visible = i <= UBound(RightPanel) AndAlso RightPanel(i) IsNot Nothing
            If rl(i).Visible Then rl(i).Text = RightPanel(i).pName
        Next
    End Sub

    Private Sub labels_MouseDown(sender As Object, e As MouseEventArgs) Handles lblL1.MouseDown, lblL2.MouseDown, lblL3.MouseDown,
        lblR1.MouseDown, lblR2.MouseDown, lblR3.MouseDown
        ' Right click opens the popup for the panel under the label.
        If e.Button = MouseButtons.Right Then
            ' The clicked label is remembered for the popup's Delete and Add Hardware items, which
            ' both decode its tag.
            PanelDelete = sender
            Popup.Show(sender, e.Location)
        End If
    End Sub

    Private Sub mnuDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click
        If MsgBox("Are you sure you want to delete " & PanelDelete.Text & "?" & vbCrLf &
                  "This will delete this and any panels after this one!", vbYesNo) = MsgBoxResult.Yes Then
            ' The tag's last digit is a 1-based slot number, so a tag ending in "2" means slot 1.
            ' Its first character "L" selects LeftPanel, and anything else selects RightPanel.
            Dim P As Integer = dbl(_Right(PanelDelete.Tag, 1)) - 1
            Dim pnls() As m3dPanel.PanelDims = IIf(_Left(PanelDelete.Tag, 1) = "L", LeftPanel, RightPanel)
            ' Every slot from the chosen one outward is cleared. This keeps the filled slots
            ' contiguous from the door, which the add loop and the neighbour links in setPanels
            ' rely on.
            For i = P To UBound(pnls)
                pnls(i) = Nothing
            Next
        End If
        Display()
    End Sub

    Private Sub mnuAddHardware_Click(sender As Object, e As EventArgs) Handles mnuAddHardware.Click
        Dim P As Integer = dbl(_Right(PanelDelete.Tag, 1)) - 1
        Dim pnls() As m3dPanel.PanelDims = IIf(_Left(PanelDelete.Tag, 1) = "L", LeftPanel, RightPanel)

        frmHardware.thisPanel = pnls(P)
        frmHardware.thisLocation = IIf(_Left(PanelDelete.Tag, 1) = "L", m3dPanel.iLoc.iLeft, m3dPanel.iLoc.iRight)
        ' The inner neighbour, which is Nothing for the first slot, is handed over too, because
        ' the dialog can change it. Both are written back only when the dialog reports saved.
        If P > 0 Then frmHardware.prevPanel = pnls(P - 1)
        frmHardware.thisIndex = P
        frmHardware.ShowDialog()
        If frmHardware.saved Then
            pnls(P) = frmHardware.thisPanel
            If P > 0 Then pnls(P - 1) = frmHardware.prevPanel
        End If
        frmHardware.Dispose()
        Display()
    End Sub

    Private Sub mnuAttach_Click(sender As Object, e As EventArgs) Handles mnuAttach.Click
        ' The attachments dialog gets the same edit permission as this form.
        frmAttach.OK_toMaintain = OK_toMaintain
        frmAttach.ShowDialog()
        frmAttach.Dispose()
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
    End Sub

    Private Sub mnuCustomer_Click(sender As Object, e As EventArgs) Handles mnuCustomer.Click
        frmCustomer.cust = tCust2.Text
        ' The customer search starts from the form's location, or from the user's own location
        ' when that field is blank.
        frmCustomer.cloc = IIf(tLoc.Text = "", MyUser(5), tLoc.Text)
        frmCustomer.ShowDialog()
        frmCustomer.Dispose()
        ' With no customer chosen the fields keep their values.
        If customer IsNot Nothing Then
            tCust1.Text = customer(0)
            tCust2.Text = dbCustomerName(customer(0))
            tLoc.Text = customer(3)
        End If
        Display()
    End Sub

    Private Sub mnuDeductions_Click(sender As Object, e As EventArgs) Handles mnuDeductions.Click
        frmDeductions.ShowDialog()
        frmDeductions.Dispose()
        Display()
    End Sub

    Private Sub mnuDefaultView_Click(sender As Object, e As EventArgs) Handles mnuDefaultView.Click
        frmDefaults.CustomerNumber = tCust1.Text
        frmDefaults.ShowDialog()
        frmDefaults.Dispose()
    End Sub

    Private Sub mnuSettings_Click(sender As Object, e As EventArgs) Handles mnuSettings.Click
        frmSettings.ShowDialog()
        frmSettings.Dispose()
        Display()
    End Sub

    Private Sub mnuOptions_Click(sender As Object, e As EventArgs) Handles mnuOptions.Click
        frmOptions.ShowDialog()
        frmOptions.Dispose()
        Display()
    End Sub

    Private Sub mnuViewGlass_Click(sender As Object, e As EventArgs) Handles mnuViewGlass.Click
        ' Errors block the view unless Programmer() is true; the message from hasErrors() still
        ' appears. Parts are recalculated so the dialog shows current values.
        If hasErrors() And Not Programmer() Then Exit Sub
        CalculateParts()
        frmGlassView.ShowDialog()
        frmGlassView.Dispose()
        Display()
    End Sub

    Private Sub mnuViewBom_Click(sender As Object, e As EventArgs) Handles mnuViewBom.Click
        If hasErrors() And Not Programmer() Then Exit Sub
        CalculateParts()
        frmBomView.ShowDialog()
        frmBomView.Dispose()
        Display()
    End Sub

    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        Close()
    End Sub

    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        createPdf(mPdfCreate.pdfs.Load)
    End Sub

    Private Sub btnProd_Click(sender As Object, e As EventArgs) Handles btnProd.Click
        createPdf(mPdfCreate.pdfs.Prod)
    End Sub

    Private Sub btnGlass_Click(sender As Object, e As EventArgs) Handles btnGlass.Click
        createPdf(mPdfCreate.pdfs.Glass)
    End Sub

    Private Sub btnLabel_Click(sender As Object, e As EventArgs) Handles btnLabel.Click
        createPdf(mPdfCreate.pdfs.Label)
    End Sub

    ''' <summary>
    ''' As frmPacific's: saves first, and with errors returns "" without creating a file.
    ''' </summary>
    Private Function createPdf(pdf As mPdfCreate.pdfs, Optional show As Boolean = True) As String
        ' The save is silent, and the error check then shows its message. Both have to pass before
        ' any sheet is built.
        saveThis(True)
        If hasErrors(False) Then Return ""
        PB1.Image = m3dPanel.Camera.Bmp

        Dim i As String = MyOrder(14)
        ' The date reads "not ordered" while field 15 is blank; otherwise it is field 19 formatted
        ' M/d/yy. customer(15) is read without a check, so a customer record must be loaded.
        Dim d As String = IIf(MyOrder(15) = "", "not ordered", CDate_(MyOrder(19), "M/d/yy"))
        Dim m As String = cmbColor.Text + " / " + cmbGlass.Text + " (" + mPacific.UnitGlass_toString + ")"
        Dim mp As String = MyOrder(20)
        Dim t As String = "Pacific Series Custom Ordering : "
        Dim mq As String = dbl(MyOrder(35))
        Dim c1 As String = "(" + tCust1.Text + ") " + tCust2.Text
        Dim nt As String = customer(15)

        ' Once ordered, the stored BOM is reloaded but keeps the glass lites from memory.
        If mDataSQL.Ordered_Status() Then
            Dim localbom As qeBOM = loadBOM(SerialNum)
            For n = 0 To unitBOM.BomItemCount - 1
                If Not unitBOM(n).GlassLite Is Nothing Then localbom(n).GlassLite = unitBOM(n).GlassLite
            Next
            unitBOM = localbom
            mGlobal.SaveGlass(SerialNum, OK_toMaintain)
        End If
        Dim Filename As String = ""
        If pdf = mPdfCreate.pdfs.Load Then
            Filename = mPdfCreate.CreateLoadSheet(SerialNum, i, c1, tPO.Text, tBuilder.Text, d, mp, m, PB1.Image, unitBOM, t, "", nt, 1)
        ElseIf pdf = mPdfCreate.pdfs.Prod Then
            Filename = CreateProdSheet(SerialNum, i, c1, tPO.Text, tBuilder.Text, d, mp, m, PB1.Image, unitBOM, t, "", nt, 0, False, False)
        ElseIf pdf = mPdfCreate.pdfs.Glass Then
            Filename = CreateGlassSheet_M(SerialNum, i, c1, tPO.Text, tBuilder.Text, d, mp, m, PB1.Image, unitBOM, t, mq, "", nt)
        ElseIf pdf = mPdfCreate.pdfs.Label Then
            Filename = CreateUnitLabels(SerialNum, i, c1, tPO.Text, tBuilder.Text, d, mp, m, PB1.Image, unitBOM, t, nt, False, False)
        End If
        ' The file path is returned either way, and show only controls whether it is opened.
        If show Then openLink(Filename)
        Return Filename
    End Function

    ''' <summary>
    ''' Rebuilds every panel, clamp and part from the form, as frmPacific does, with the heavy
    ''' glass and parts calculations.
    ''' </summary>
    Public Sub setPanels()
        ' The same guard as Display, so a direct call before the form is shown does nothing.
        If Loading Or frmLoaded = False Then Exit Sub

        Try
            ' A new shower object is built on every call, so no panel, clamp or part from the
            ' previous build carries over.
            Shower = New tShower
            Shower.Color = translateHdColor(optHDColor)
            Shower.Glass = translateGlColor(optGLColor)
            Shower.GWght = cmbOptionGL.SelectedIndex
            Shower.NORREVO = optNORREVO

            Shower.Jamb = cmbBackPlate.Text = "Jamb Mount"
            Shower.Strike = optDoorStriker = sealOpt.metal_JMS
            Shower.Thold = threshold
            HngCount = IIf(ck3Hinge.Checked, 3, 2)

            ' Each option combo maps its index to a style. An index outside the listed values
            ' leaves the previous global style in place.
            If cmbOptionTop.SelectedIndex = 0 Then atTop = PanelStyles.Header
            If cmbOptionTop.SelectedIndex = 1 Then atTop = PanelStyles.none
            If cmbOptionTop.SelectedIndex = 2 Then atTop = PanelStyles.Sleeve
            If cmbOptionTop.SelectedIndex = 3 Then atTop = PanelStyles.Hi
            If cmbOptionTop.SelectedIndex = 4 Then atTop = PanelStyles.Clamp
            If cmbOptionTop.SelectedIndex = 5 Then atTop = PanelStyles.Clip
            If cmbOptionTop.SelectedIndex = 6 Then atTop = PanelStyles.Zclip

            If cmbPanelInstallB.SelectedIndex = 0 Then atBtm = PanelStyles.Hi
            If cmbPanelInstallB.SelectedIndex = 1 Then atBtm = PanelStyles.Low
            If cmbPanelInstallB.SelectedIndex = 2 Then atBtm = PanelStyles.Clamp
            If cmbPanelInstallB.SelectedIndex = 3 Then atBtm = PanelStyles.Clip
            If cmbPanelInstallB.SelectedIndex = 4 Then atBtm = PanelStyles.none

            If cmbPanelInstallW.SelectedIndex = 0 Then atWall = PanelStyles.Hi
            If cmbPanelInstallW.SelectedIndex = 1 Then atWall = PanelStyles.Low
            If cmbPanelInstallW.SelectedIndex = 2 Then atWall = PanelStyles.Clamp
            If cmbPanelInstallW.SelectedIndex = 3 Then atWall = PanelStyles.Clip
            If cmbPanelInstallW.SelectedIndex = 4 Then atWall = PanelStyles.none

            ' The text boxes are assigned straight to the shared dimension globals, which every
            ' Draw and clamp routine below reads.
            doorHeight = txtDH.Text
            unitHeight = txtUH.Text
            frontOpening = txtTotal.Text

            ' Manual clamps and hardware are cleared first, because they are added back panel by
            ' panel after the outages are settled.
            EraseManualClampsBtm()
            EraseManualClampsWall()
            EraseManualClampsTop()

            cleanHardware()

            HngType = setType()
            HngFace = setFace()
            HngBack = setBack()
            HngModel = setModel()

            HngAdj = ckAdj.Checked
            ' A handle on the left puts the hinges on the right edge, and the reverse.
            HngLoc = IIf(ckHandleLeft.Checked, PanelEdges.RightEdge, PanelEdges.LeftEdge)

            Dim zz As Integer

            zz = addPanel_3D(Shower)

            Dim zd As Integer = zz

            Shower.pDims(zz) = New PanelDims(panelTypes.Door, iLoc.iDoorLeft)
            ' pIndex -1 marks a panel that is not in LeftPanel or RightPanel. The door starts as
            ' the last panel on both sides and gets both wall outages; adding a side panel later
            ' clears that side.
            Shower.pDims(zz).pIndex = -1
            Shower.pDims(zz).pName = "Door"
            Shower.pDims(zz).pGlColor = cmbGlass.Text
            Shower.pDims(zz).pThick = readCmbOptionGL(iLoc.iDoorLeft)
            Shower.pDims(zz).pWidth = txtDW.Text
            Shower.pDims(zz).pHeight = txtDH.Text
            Shower.pDims(zz).uHeight = txtUH.Text
            Shower.pDims(zz).levelL1 = lblLev.Text
            ' The lower height adds the level label's value to the door height.
            Shower.pDims(zz).pHeight2 = txtDH.Text + levVal(lblLev.Text)

            Dim zi, zo As Integer

            Shower.pDims(zz).lastPanelLeft = True
            Shower.pDims(zz).lastPanelRight = True

            Shower.pDims(zz).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
            Shower.pDims(zz).setRightOutage(lblRW.Text, lblPlumbDistR.Text)

            DrawPanel(Shower, Shower.pDims(zz))

            setHandle(Shower.pDims(zz), IIf(ckHandleLeft.Checked, iLoc.iLeft, iLoc.iRight))

            DoorPanel = Shower.pDims(zd)
            SetGlassObject(DoorPanel)

            If cmbTransom.SelectedIndex <> 0 Then
                zz = addPanel_3D(Shower)
                zi = zz
                Shower.pDims(zz) = New PanelDims(panelTypes.Transom, iLoc.iTransom)
                Shower.pDims(zz).pIndex = -1
                Shower.pDims(zz).pName = "Transom"
                Shower.pDims(zz).pGlColor = cmbGlass.Text
                Shower.pDims(zz).pThick = readCmbOptionGL(iLoc.iTransom)
                Shower.pDims(zz).pLocation = iLoc.iTransom
                Shower.pDims(zz).pWidth = txtDW.Text
                Shower.pDims(zz).pHeight = txtDH.Text
                Shower.pDims(zz).uHeight = txtUH.Text
                ' The transom height is unit height minus door height; for example, 96 − 80 gives
                ' 16.
                Shower.pDims(zz).pTransH = dbl(txtUH.Text) - dbl(txtDH.Text)
                Shower.pDims(zz).pTransW = txtDW.Text

                Shower.pDims(zz).lastPanelLeft = True
                Shower.pDims(zz).lastPanelRight = True
                DrawTransom(Shower, Shower.pDims(zz))
                addAutoClamps(Shower, Shower.pDims(zz))
                ' The transom's clamps are taken from the hardware that addAutoClamps just placed.
                Shower.pDims(zz).mClamps = Shower.pDims(zz).mHardware
                TransPanel = Shower.pDims(zz)
                TransPanel.mClamps = Shower.pDims(zz).mClamps 'new clamp location
                SetGlassObject(TransPanel)
            Else
                TransPanel = Nothing
            End If

            For n As Integer = 0 To UBound(LeftPanel)

                If LeftPanel(n) IsNot Nothing Then

                    ' A first left panel makes the door an inner panel on that side, so its left
                    ' outage becomes plumb. When that panel is a buttress with a non-plumb rise,
                    ' the door instead gets a "Lower" outage with the panel's rise.
                    If n = 0 Then
                        Shower.pDims(zd).lastPanelLeft = False
                        Shower.pDims(zd).setLeftOutage("Plumb", "0")
                        If isButtressPanel(LeftPanel(n).pType) Then
                            If LeftPanel(n).plumbR1 <> "Plumb" Then Shower.pDims(zd).setLeftOutage("Lower " & LeftPanel(n).plumbR1, LeftPanel(n).pRise1)
                        End If
                    End If

                    zz = addPanel_3D(Shower)
                    Shower.pDims(zz) = New PanelDims(LeftPanel(n).pType, LeftPanel(n).pLocation)
                    Shower.pDims(zz).pIndex = n
                    Shower.pDims(zz).pWidth = LeftPanel(n).pWidth
                    Shower.pDims(zz).levelL1 = LeftPanel(n).levelL1
                    Shower.pDims(zz).pSeat1 = LeftPanel(n).pSeat1
                    Shower.pDims(zz).levelL2 = LeftPanel(n).levelL2
                    Shower.pDims(zz).pRise1 = LeftPanel(n).pRise1
                    Shower.pDims(zz).plumbR1 = LeftPanel(n).plumbR1

                    Shower.pDims(zz).pSeat2 = LeftPanel(n).pSeat2
                    Shower.pDims(zz).levelL3 = LeftPanel(n).levelL3
                    Shower.pDims(zz).pRise2 = LeftPanel(n).pRise2
                    Shower.pDims(zz).plumbR2 = LeftPanel(n).plumbR2

                    Shower.pDims(zz).levelS1 = LeftPanel(n).levelS1
                    Shower.pDims(zz).pAngle = LeftPanel(n).pAngle
                    Shower.pDims(zz).tAngle = LeftPanel(n).tAngle
                    Shower.pDims(zz).sMiter = LeftPanel(n).sMiter
                    Shower.pDims(zz).pADJ = LeftPanel(n).pADJ
                    Shower.pDims(zz).pHeight = LeftPanel(n).pHeight
                    Shower.pDims(zz).pHeight2 = LeftPanel(n).pHeight2
                    Shower.pDims(zz).uHeight = LeftPanel(n).uHeight
                    Shower.pDims(zz).pName = LeftPanel(n).pName
                    Shower.pDims(zz).pGlColor = LeftPanel(n).pGlColor
                    Shower.pDims(zz).pThick = readCmbOptionGL(iLoc.iLeft)

                    ' zz - 1 is treated as the previous left panel's slot. That panel stops being
                    ' the outer panel: its left outage goes back to plumb, or to "Lower" for a
                    ' buttress with a rise, and its wall clamps are erased. The LeftPanel copy is
                    ' updated the same way.
                    If n > 0 Then
                        Shower.pDims(zz - 1).lastPanelLeft = False
                        Shower.pDims(zz - 1).setLeftOutage("Plumb", "0")
                        LeftPanel(n - 1).lastPanelLeft = False
                        LeftPanel(n - 1).setLeftOutage("Plumb", "0")
                        If isButtressPanel(LeftPanel(n).pType) Then
                            If LeftPanel(n).plumbR1 <> "Plumb" Then
                                Shower.pDims(zz - 1).setLeftOutage("Lower " & LeftPanel(n).plumbR1, LeftPanel(n).pRise1)
                                LeftPanel(n - 1).setLeftOutage("Lower " & LeftPanel(n).plumbR1, LeftPanel(n).pRise1)
                            End If
                        End If
                        eraseWallClamps(Shower.pDims(zz - 1))
                    End If

                    Shower.pDims(zz).lastPanelLeft = True
                    ' Only the first panel can be trapped, and only when the wall style is Hi, Low
                    ' or Clamp.
                    Shower.pDims(zz).isTrapped = n = 0 And trapped And (atWall = PanelStyles.Hi Or atWall = PanelStyles.Low Or atWall = PanelStyles.Clamp)

                    Shower.pDims(zz).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)

                    ' pi records the panel's slot in the shower, so the clamp pass below can find
                    ' it again. The other fields are mirrored so the panel dialogs see what was
                    ' built.
                    LeftPanel(n).pi = zz
                    LeftPanel(n).pIndex = Shower.pDims(zz).pIndex
                    LeftPanel(n).pThick = Shower.pDims(zz).pThick
                    LeftPanel(n).lastPanelLeft = Shower.pDims(zz).lastPanelLeft
                    LeftPanel(n).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)

                    ' And binds tighter than Or, so the test reads trapped Or (noDoor And no
                    ' transom). When it holds for the first left panel and no right panel exists,
                    ' that panel also ends the run on the right and takes the right wall outage.
                    ' Any other first left panel abuts the door, with a plumb right edge.
                    If (trapped Or noDoor And optTransom = Transom.None) And n = 0 And RightPanel(0) Is Nothing Then
                        Shower.pDims(zd).lastPanelRight = False
                        DoorPanel.lastPanelRight = False
                        Shower.pDims(zz).lastPanelRight = True
                        Shower.pDims(zz).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
                        LeftPanel(n).lastPanelRight = True
                        LeftPanel(n).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
                    ElseIf n = 0 Then
                        Shower.pDims(zz).lastPanelRight = False
                        Shower.pDims(zz).setRightOutage("Plumb", 0)
                        LeftPanel(n).lastPanelRight = False
                        LeftPanel(n).setRightOutage("Plumb", 0)
                    End If
                    DrawPanel(Shower, Shower.pDims(zz))
                    If LeftPanel(n).mTbars.mTbarSpan <> 0 Then AddTbar_3D(Shower, Shower.pDims(zz), LeftPanel(n).mTbars.mTbarLocation, LeftPanel(n).mTbars.mTbarSpan, LeftPanel(n).mTbars.mFromEdge, LeftPanel(n).mTbars.mFromBtm, LeftPanel(n).mTbars.mHoleSize, LeftPanel(n).mTbars.mBTB)

                End If
            Next

            ' Clamps are placed in a second pass, after every left panel's outages and end flags
            ' are final. Hardware is emptied first so auto and manual clamps are not added twice.
            For n As Integer = 0 To UBound(LeftPanel)
                If LeftPanel(n) IsNot Nothing Then
                    Dim aa As Integer
                    aa = LeftPanel(n).pi
                    Shower.pDims(aa).mHardware = {}
                    addAutoClamps(Shower, Shower.pDims(aa))
                    addManualClamps(Shower, Shower.pDims(aa), iLoc.iLeft, n)

                    Shower.pDims(aa).mClamps = Shower.pDims(aa).mHardware 'new clamp loc
                    LeftPanel(n).mClamps = Shower.pDims(aa).mClamps
                    SetGlassObject(LeftPanel(n))
                    Shower.pDims(aa).glassLite = LeftPanel(n).glassLite
                End If
            Next

            ' The right side mirrors the left. It runs after the left loops, so the trapped test
            ' at its first panel takes effect only when there is no left panel.
            For n As Integer = 0 To UBound(RightPanel)
                If RightPanel(n) IsNot Nothing Then
                    If n = 0 Then
                        Shower.pDims(zd).lastPanelRight = False
                        Shower.pDims(zd).setRightOutage("Plumb", "0")
                        If isButtressPanel(RightPanel(n).pType) Then
                            If RightPanel(n).plumbR1 <> "Plumb" Then Shower.pDims(zd).setRightOutage("Lower " & RightPanel(n).plumbR1, RightPanel(n).pRise1)
                        End If
                    End If

                    zz = addPanel_3D(Shower)
                    Shower.pDims(zz) = New PanelDims(RightPanel(n).pType, RightPanel(n).pLocation)
                    Shower.pDims(zz).pIndex = n
                    Shower.pDims(zz).pWidth = RightPanel(n).pWidth
                    Shower.pDims(zz).levelL1 = RightPanel(n).levelL1
                    Shower.pDims(zz).pSeat1 = RightPanel(n).pSeat1
                    Shower.pDims(zz).levelL2 = RightPanel(n).levelL2
                    Shower.pDims(zz).pRise1 = RightPanel(n).pRise1
                    Shower.pDims(zz).plumbR1 = RightPanel(n).plumbR1

                    Shower.pDims(zz).pSeat2 = RightPanel(n).pSeat2
                    Shower.pDims(zz).levelL3 = RightPanel(n).levelL3
                    Shower.pDims(zz).pRise2 = RightPanel(n).pRise2
                    Shower.pDims(zz).plumbR2 = RightPanel(n).plumbR2

                    Shower.pDims(zz).levelS1 = RightPanel(n).levelS1
                    Shower.pDims(zz).pAngle = RightPanel(n).pAngle
                    Shower.pDims(zz).tAngle = RightPanel(n).tAngle
                    Shower.pDims(zz).sMiter = RightPanel(n).sMiter
                    Shower.pDims(zz).pADJ = RightPanel(n).pADJ
                    Shower.pDims(zz).pHeight = RightPanel(n).pHeight
                    Shower.pDims(zz).pHeight2 = RightPanel(n).pHeight2
                    Shower.pDims(zz).uHeight = RightPanel(n).uHeight
                    Shower.pDims(zz).pName = RightPanel(n).pName
                    Shower.pDims(zz).pGlColor = RightPanel(n).pGlColor
                    Shower.pDims(zz).pThick = readCmbOptionGL(iLoc.iRight)

                    If n > 0 Then
                        Shower.pDims(zz - 1).lastPanelRight = False
                        Shower.pDims(zz - 1).setRightOutage("Plumb", "0")
                        RightPanel(n - 1).lastPanelRight = False
                        RightPanel(n - 1).setRightOutage("Plumb", "0")

                        If isButtressPanel(RightPanel(n).pType) Then
                            If RightPanel(n).plumbR1 <> "Plumb" Then
                                Shower.pDims(zz - 1).setRightOutage("Lower " & RightPanel(n).plumbR1, RightPanel(n).pRise1)
                                RightPanel(n - 1).setRightOutage("Lower " & RightPanel(n).plumbR1, RightPanel(n).pRise1)
                            End If
                        End If
                        eraseWallClamps(Shower.pDims(zz - 1))
                    End If

                    Shower.pDims(zz).lastPanelRight = True
                    Shower.pDims(zz).isTrapped = n = 0 And trapped And (atWall = PanelStyles.Hi Or atWall = PanelStyles.Low Or atWall = PanelStyles.Clamp)
                    Shower.pDims(zz).setRightOutage(lblRW.Text, lblPlumbDistR.Text)
                    RightPanel(n).pi = zz
                    RightPanel(n).pIndex = Shower.pDims(zz).pIndex
                    RightPanel(n).pThick = Shower.pDims(zz).pThick
                    RightPanel(n).lastPanelRight = Shower.pDims(zz).lastPanelRight
                    RightPanel(n).setRightOutage(lblRW.Text, lblPlumbDistR.Text)

                    If (trapped Or noDoor And optTransom = Transom.None) And n = 0 And LeftPanel(0) Is Nothing Then
                        Shower.pDims(zd).lastPanelLeft = False
                        DoorPanel.lastPanelLeft = False
                        Shower.pDims(zz).lastPanelLeft = True
                        Shower.pDims(zz).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
                        RightPanel(n).lastPanelLeft = True
                        RightPanel(n).setLeftOutage(lblLW.Text, lblPlumbDistL.Text)
                    ElseIf n = 0 Then
                        Shower.pDims(zz).lastPanelLeft = False
                        Shower.pDims(zz).setLeftOutage("Plumb", 0)
                        RightPanel(n).lastPanelLeft = False
                        RightPanel(n).setLeftOutage("Plumb", 0)
                    End If
                    DrawPanel(Shower, Shower.pDims(zz))
                    If RightPanel(n).mTbars.mTbarSpan <> 0 Then AddTbar_3D(Shower, Shower.pDims(zz), RightPanel(n).mTbars.mTbarLocation, RightPanel(n).mTbars.mTbarSpan, RightPanel(n).mTbars.mFromEdge, RightPanel(n).mTbars.mFromBtm, RightPanel(n).mTbars.mHoleSize, RightPanel(n).mTbars.mBTB)
                End If
            Next

            For n As Integer = 0 To UBound(RightPanel)
                If RightPanel(n) IsNot Nothing Then
                    Dim aa As Integer
                    aa = RightPanel(n).pi
                    Shower.pDims(aa).mHardware = {}
                    addAutoClamps(Shower, Shower.pDims(aa))
                    addManualClamps(Shower, Shower.pDims(aa), iLoc.iRight, n)

                    Shower.pDims(aa).mClamps = Shower.pDims(aa).mHardware 'new clamp loc
                    RightPanel(n).mClamps = Shower.pDims(aa).mClamps
                    SetGlassObject(RightPanel(n))
                    Shower.pDims(aa).glassLite = RightPanel(n).glassLite

                End If
            Next

            ' Hinges or pivots are placed once every panel exists, because they attach to the door
            ' and its neighbours.
            If DrType = DrTypes.Hinge Then setHinges()
            If DrType = DrTypes.Pivot Then setPivots()

            ' The header detail gets 1 only when the top style is Header (index 0).
            Dim line As Integer = IIf(cmbOptionTop.SelectedIndex = 0, 1, 0)

            setHeaderDetail(Shower, line)
            setHorizChannel(Shower)
            setVertChannel(Shower)
            setHorizPanelClips(Shower)
            setVertPanelClips(Shower)

            ' The door and transom glass objects are rebuilt after all hardware has been added,
            ' and parts are recalculated last.
            DoorPanel = Shower.pDims(zd)
            SetGlassObject(DoorPanel)
            If TransPanel IsNot Nothing Then SetGlassObject(TransPanel)
            CalculateParts()
            liveFeedback()

        Catch ex As Exception
            ' Any exception stops the rebuild at the step that failed. Its message is kept only in
            ' q and the exception is not rethrown, so the globals hold whatever had been built so
            ' far.
            Dim q As String
            q = ex.Message
        End Try

    End Sub

    Public Sub Set_3D(xyz As String)
        ' Expects at least six comma-separated values in the order X, Y, Z, rx, ry, rz, for
        ' example "0,0,4500,0,0.39,0". Val turns a non-numeric field into 0. draw3d runs first to
        ' make a fresh bitmap, then the shower is drawn again from the restored camera.
        If xyz = "" Then Exit Sub
        Dim p() As String = Split(xyz, ",")
        draw3d()
        Camera.X = Val(p(0))
        Camera.Y = Val(p(1))
        Camera.Z = Val(p(2))
        Camera.rx = Val(p(3))
        Camera.ry = Val(p(4))
        Camera.rz = Val(p(5))
        Draw(Shower)
        PB1.Image = Camera.Bmp
    End Sub

    Private Sub setHandle(ByVal p As PanelDims, ByVal location As iLoc)
        ' No handle is drawn with a zero door width or height, or when there is no door.
        If txtDW.Text = "0" Or txtDH.Text = "0" Then Exit Sub
        If noDoor Then Exit Sub
        ' Handle choices 1 and 7 draw the handle mirrored.
        Dim mirror As Boolean = (cmbHandle.SelectedIndex = 1 Or cmbHandle.SelectedIndex = 7)

        m3dPanel.AddHandle_3D(Shower, p, location, txtPS.Text, txtPE.Text, txtPB.Text, txtTB.Text, Decm(cmbHole.Text), mirror)
    End Sub

    Private Function readCmbOptionGL(pnl As iLoc) As Single
        ' Uniform settings give 3/8 or 1/2 for every panel. For example, with Pnl_12 and the
        ' handle not on the left, the door and transom get 0.375, left panels 0.5 and right panels
        ' 0.375. With the handle on the left, the two sides swap. Door or transom settings outside
        ' these cases reach the final Return 0.
        If GlassThick = UnitGL.All_38 Then Return 0.375
        If GlassThick = UnitGL.All_12 Then Return 0.5

        If pnl = iLoc.iDoorLeft Or pnl = iLoc.iDoorRight Or pnl = iLoc.iTransom Then
            If GlassThick = UnitGL.Door_38 Then Return 0.375
            If GlassThick = UnitGL.Pnl_12 Then Return 0.375
        ElseIf pnl = iLoc.iLeft Then
            If GlassThick = UnitGL.Door_38 Then Return 0.5
            If GlassThick = UnitGL.Pnl_12 AndAlso ckHandleLeft.Checked Then Return 0.375
            Return 0.5
        ElseIf pnl = iLoc.iRight Then
            If GlassThick = UnitGL.Door_38 Then Return 0.5
            If GlassThick = UnitGL.Pnl_12 AndAlso ckHandleLeft.Checked Then Return 0.5
            Return 0.375
        End If

        Return 0
    End Function

    Private Function setType() As HingeTypes
        ' Only the exact text "Standard" gives the deluxe type; any other text gives heavy duty.
        Return IIf(cmbStdHeavy.Text = "Standard", HingeTypes.DeluxeHinge, HingeTypes.HeavyDutyHinge)
    End Function

    Private Function setFace() As HingeFaces
        Return IIf(InStr(cmbHngPivModel.Text, "Beveled") > 0, HingeFaces.Beveled, HingeFaces.Squared)
    End Function

    Private Function setBack() As HingeBacks
        ' Tests run in order on substrings, and both "H Back" and "Full" give Full_P. Text
        ' matching none of them returns the enum's zero value, because the function name is never
        ' assigned.
        If InStr(cmbBackPlate.Text, "H Back") > 0 Then
            setBack = HingeBacks.Full_P
        ElseIf InStr(cmbBackPlate.Text, "Full") > 0 Then
            setBack = HingeBacks.Full_P
        ElseIf InStr(cmbBackPlate.Text, "Short") > 0 Then
            setBack = HingeBacks.ShortP
        ElseIf InStr(cmbBackPlate.Text, "Offset") > 0 Then
            setBack = HingeBacks.Offset
        ElseIf InStr(cmbBackPlate.Text, "Jamb") > 0 Then
            setBack = HingeBacks.JambMt
        End If
    End Function

    Private Function setModel() As HingeModels
        ' The first name found in the text wins. Text containing none of them returns the enum's
        ' zero value.
        If InStr(cmbHngPivModel.Text, "Washington") > 0 Then
            setModel = HingeModels.Washington
        ElseIf InStr(cmbHngPivModel.Text, "Lincoln") > 0 Then
            setModel = HingeModels.Lincoln
        ElseIf InStr(cmbHngPivModel.Text, "Geneva") > 0 Then
            setModel = HingeModels.Geneva
        ElseIf InStr(cmbHngPivModel.Text, "Pinnacle") > 0 Then
            setModel = HingeModels.Pinnacle
        ElseIf InStr(cmbHngPivModel.Text, "Vienna") > 0 Then
            setModel = HingeModels.Vienna
        ElseIf InStr(cmbHngPivModel.Text, "Maxum") > 0 Then
            setModel = HingeModels.Maxum
        ElseIf InStr(cmbHngPivModel.Text, "Roosevelt") > 0 Then
            setModel = HingeModels.Roosevelt
        ElseIf InStr(cmbHngPivModel.Text, "EasyLock") > 0 Then
            setModel = HingeModels.EasyLock
        ElseIf InStr(cmbHngPivModel.Text, "Prima") > 0 Then
            setModel = HingeModels.Prima
        End If
    End Function

    Public Sub loadHardwareOptions()
        With cmbHngPivModel
            .Items.Clear()
            ' Index 0 is the hinge choice, with visible back plates. The standard list drops a
            ' fourth back-plate entry and the heavy list adds "Jamb Mount" when only three are
            ' present, so only the heavy models offer a jamb mount.
            If cmbHingePivot.SelectedIndex = 0 Then
                cmbBackPlate.Visible = True
                lblBP.Visible = True
                If cmbStdHeavy.SelectedIndex = 0 Then
                    .Items.Add("Washington / Square")
                    .Items.Add("Washington / Beveled")
                    .Items.Add("Geneva / Square")
                    .Items.Add("Pinnacle / Beveled")
                    If cmbBackPlate.Items.Count = 4 Then cmbBackPlate.Items.RemoveAt(3)

                Else
                    .Items.Add("Lincoln / Square")
                    .Items.Add("Lincoln / Beveled")
                    .Items.Add("Maxum / Square")
                    .Items.Add("Vienna / Square")
                    If cmbBackPlate.Items.Count = 3 Then cmbBackPlate.Items.Add("Jamb Mount")

                End If

            Else
                cmbBackPlate.Visible = False
                lblBP.Visible = False
                If cmbStdHeavy.SelectedIndex = 0 Then
                    .Items.Add("Roosevelt / Beveled")
                    .Items.Add("EasyLock / Beveled")
                    .Items.Add("Prima / Beveled")

                Else
                    .Items.Add("Roosevelt / Square")
                    .Items.Add("Roosevelt / Beveled")

                End If

            End If


            ' Every branch adds at least two models, so index 0 exists. Selecting it raises
            ' options_Changed, which rebuilds the back plates unless loadingDefaultHinge is set.
            .SelectedIndex = 0
        End With

    End Sub

    Public Sub LoadBackPlateOptions()
        With cmbBackPlate
            .Items.Clear()
            If cmbHingePivot.SelectedIndex = 0 Then
                .Visible = True
                lblBP.Visible = True

                ' Models are matched by exact item text, and each listed model adds at least one
                ' plate, so selecting index 0 below finds an item.
                If cmbHngPivModel.SelectedItem = "Washington / Square" Then
                    .Items.Add("Full Plate")
                    .Items.Add("Short Plate")
                    .Items.Add("Offset Plate")

                ElseIf cmbHngPivModel.SelectedItem = "Washington / Beveled" Then
                    .Items.Add("H Back")
                    .Items.Add("Offset Plate")

                ElseIf cmbHngPivModel.SelectedItem = "Geneva / Square" Then
                    .Items.Add("Full Plate")

                ElseIf cmbHngPivModel.SelectedItem = "Pinnacle / Beveled" Then
                    .Items.Add("H Back")

                ElseIf cmbHngPivModel.SelectedItem = "Lincoln / Square" Then
                    .Items.Add("Short Plate")
                    .Items.Add("Full Plate")
                    .Items.Add("Offset Plate")
                    .Items.Add("Jamb Mount")

                ElseIf cmbHngPivModel.SelectedItem = "Lincoln / Beveled" Then
                    .Items.Add("H Back")

                ElseIf cmbHngPivModel.SelectedItem = "Maxum / Square" Then
                    .Items.Add("Short Plate")

                ElseIf cmbHngPivModel.SelectedItem = "Vienna / Square" Then
                    .Items.Add("Full Plate")

                End If

                .SelectedIndex = 0
            Else
                ' Pivots use their own two mounting entries and keep the back-plate combo hidden,
                ' but its first entry is still selected.
                .Visible = False
                lblBP.Visible = False
                .Items.Add("GTC")
                .Items.Add("GTW")
                .SelectedIndex = 0
            End If
        End With
    End Sub
End Class
