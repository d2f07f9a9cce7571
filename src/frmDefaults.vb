' Lets the user view and edit one customer's stored door defaults. Load first writes the program's
' shared option variables to a temporary file, then loads the customer's defaults into those same
' variables and copies them into the controls. Save copies the controls back into the shared
' variables and stores them under CustomerNumber, and Reset deletes the customer's stored record.
' Save, Reset and Cancel all close the form, and FormClosed reloads the temporary file and deletes
' it, so the earlier values come back on every path.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Security.Permissions

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDefaults
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cmbBtmP As System.Windows.Forms.ComboBox
    Friend WithEvents ckTwoPoints As CheckBox

    ''' <summary>
    ''' Path of the snapshot taken in Load. FormClosed treats an empty value or a missing file as
    ''' nothing to restore.
    ''' </summary>
    Private tempFile As String
    ''' <summary>
    ''' Must be set before the form is shown, because Load reads it at once to fill the customer
    ''' fields and pick which defaults to load.
    ''' </summary>
    Public CustomerNumber As String  'This is the 3 digit customer number used for every part number fabricated.
    Private hinge, duty, model, plate As String 'Variables used to describe standard door for custom editor
    Private adj, alt As Boolean 'Variables used to describe standard door for custom editor

    Private Sub frmDefaults_Load(sender As Object, e As EventArgs) Handles Me.Load
        tCust1.Text = CustomerNumber
        tCust2.Text = dbCustomerName(CustomerNumber)

        ' The current unit's settings are kept in tempFile while the customer's are shown, and
        ' are put back when the form closes.
        tempFile = tmpPath & "tempDefault.xml"
        ' This must come before the customer load on the next line, because both work through the
        ' same shared variables, and the snapshot would otherwise hold the customer's values.
        savePacificDefaults(tempFile)
        loadCustomerPacificDefaults(CustomerNumber, btnDefault, False)

        ckNORREVO.Checked = optNORREVO
        cmbColor.SelectedItem = optHDColor
        cmbGlass.SelectedItem = optGLColor
        cmbOptionTop.SelectedItem = optOptionTop
        cmbOptionGL.SelectedItem = optOptionGL
        cmbHingePivot.SelectedItem = optHingePivot
        cmbStdHeavy.SelectedItem = optStdHeavy
        ' The stored hinge enums are turned into combo text here, and btnSave_Click turns the text
        ' back with hinge_toDefaultHinge.
        cmbDefaultHinge.SelectedItem = defaultHinge_toString(custDefaultHinge)
        cmbDefaultPivot.SelectedItem = defaultHinge_toString(custDefaultPivot)
        ckHDMM.Checked = custDefaultHDMM
        ckMiter90.Checked = custDefaultMiter90
        ckTwoPoints.Checked = custDefaultMountOverride
        cmbPanelInstallB.SelectedItem = optPanelInstallB
        cmbPanelInstallW.SelectedItem = optPanelInstallW
        ' The combos list their enums in order, so an index stands for the enum value.
        If optHandle < cmbHandle.Items.Count Then cmbHandle.SelectedIndex = optHandle
        txtPE.Text = optHandleEdge
        txtPB.Text = optHandleBottom
        cmbHole.SelectedItem = optHandleHole
        ' This assignment can raise SelectedIndexChanged, which runs after the handle text boxes
        ' are filled on the lines above. For example, if the stored position is not User, the
        ' handler replaces the loaded values with 3, 36 and 7/16. Unlike the guarded combos, this
        ' index is set without a count check, so the stored value must be a valid index.
        cmbHandlePositioning.SelectedIndex = optHandlePosition
        ckCompressClips.Checked = optCompressClip
        ckOptExcludeHinge.Checked = optExcludeHinge
        cmbGTWoption.SelectedIndex = optGTW
        cmbBlockOption.SelectedIndex = optSettingBlock
        cmbOptionKD.SelectedItem = optGlazedKD
        If optHingeSeal < cmbHngSeal.Items.Count Then cmbHngSeal.SelectedIndex = optHingeSeal
        If optDoorStriker < cmbDrStrike.Items.Count Then cmbDrStrike.SelectedIndex = optDoorStriker
        cmbDrSweep.SelectedItem = optDoorSweep
        cmbDrDam.SelectedItem = optDoorDam
        cmbHdrFab.SelectedIndex = HeaderFab
        cmbChanFab.SelectedIndex = ChannelFab

        txtHngTop.Text = CStr(HngEdgeTop)
        txtHngBtm.Text = CStr(HngEdgeBtm)
        txtClipEdge.Text = CStr(vClampEdge)
        ' The radio buttons are exclusive. If both flags are true, TwoWall wins. If neither is
        ' set, TwoBtm is checked, and Save writes it back as both flags False.
        If twoWallOneBtm Then
            TwoWall.Checked = True
        ElseIf twoWallTwoBtm Then
            TwoBtmAndWall.Checked = True
        Else
            TwoBtm.Checked = True
        End If
        ckAutoClamp.Checked = AutoClamps
        txtMin0.Text = CStr(hClampMin0)
        txtMin1.Text = CStr(hClampMin1)
        txtMin2.Text = CStr(hClampMin2)
        txtMin3.Text = CStr(hClampMin3)
        txtEdge1.Text = CStr(hClampEdge1)
        txtEdge2.Text = CStr(hClampEdge2)
        txtEdge3.Text = CStr(hClampEdge3)
        If GTW_Standard < cmbGTW_Standard.Items.Count Then cmbGTW_Standard.SelectedIndex = GTW_Standard
        If GTW_Offset < cmbGTW_Offset.Items.Count Then cmbGTW_Offset.SelectedIndex = GTW_Offset

        ckOutside.Checked = dedOutside
        ' These combos are set through Text, not SelectedItem, so a stored value that is not in
        ' the list is still shown and saved back unchanged.
        cmbFB.Text = dedFB
        cmbSB.Text = dedSB
        cmbOb.Text = dedOB
        cmbPV.Text = dedPV
        cmbBtmH.Text = dedBtm
        cmbBtmP.Text = dedBtmP
        cmbStr.Text = dedStr
        cmbTop.Text = dedTop
        cmbHS.Text = dedHS
        cmbSL.Text = dedSL
        cmbSW.Text = dedSW
        cmbDD.Text = dedDD
        cmbWCL.Text = dedWCL
        cmbWCP.Text = dedWCP
        cmbWHI.Text = dedWHI
        cmbWLO.Text = dedWLO
        cmbWNO.Text = dedWNO
        cmbWHD.Text = dedWHD
        cmbBCL.Text = dedBCL
        cmbBCP.Text = dedBCP
        cmbBHI.Text = dedBHI
        cmbBLO.Text = dedBLO
        cmbBNO.Text = dedBNO
        cmbTCL.Text = dedTCL
        cmbTCP.Text = dedTCP
        cmbTHI.Text = dedTHI
    End Sub

    ''' <summary>
    ''' One handler serves both radio buttons. Changing the choice raises the event for the button
    ''' that clears and for the one that sets, so the label always matches the final state.
    ''' </summary>
    Private Sub TwoWall_CheckedChanged(sender As Object, e As EventArgs) Handles TwoWall.CheckedChanged, TwoBtmAndWall.CheckedChanged
        ' With two wall clamps they sit the distance from the top and from the bottom.
        If TwoWall.Checked Or TwoBtmAndWall.Checked Then
            ' The doubled ampersand shows a single & in the label instead of being read as a
            ' mnemonic marker.
            lblWallDist.Text = "Inches from Top && Btm"
        Else
            lblWallDist.Text = "Inches from Top"
        End If
    End Sub

    ''' <summary>
    ''' txtPrev only mirrors txtMin3 and is never read back in Save.
    ''' </summary>
    Private Sub txtMin3_TextChanged(sender As Object, e As EventArgs) Handles txtMin3.TextChanged
        ' The last band starts where the one above it ends.
        txtPrev.Text = txtMin3.Text
    End Sub

    Private Sub cmbHandlePositioning_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHandlePositioning.SelectedIndexChanged
        ' System places the handle itself; only User positioning takes these values.
        Dim user As Boolean = cmbHandlePositioning.SelectedIndex = HandlePositions.User
        ' When positioning is not User, these inputs are disabled and reset, so Save stores the
        ' fixed values and not whatever the user typed earlier.
        txtPE.Enabled = user
        txtPB.Enabled = user
        cmbHole.Enabled = user
        If Not user Then
            txtPE.Text = "3"
            txtPB.Text = "36"
            cmbHole.SelectedItem = "7/16"
        End If
    End Sub

    Private Sub btnFabDetail_Click(sender As Object, e As EventArgs) Handles btnFabDetail.Click
        ' The form's default instance is disposed after the dialog closes, so the next click gets
        ' a new instance with its controls filled again.
        frmFabrication.ShowDialog()
        frmFabrication.Dispose()
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        If MsgBox("Are you sure you want to reset customer defaults to factory settings ?", vbYesNo, "Factory Reset") = vbYes Then
            ' Only the stored customer record is deleted. The shared variables still hold the
            ' customer values until FormClosed restores the snapshot, and nothing is saved.
            dbDeleteCustomerDefault(CustomerNumber, "pacific")
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Choosing Cancel here leaves the form open and changes nothing.
        If MsgBox("Changes will take effect on future configurations", vbOKCancel) <> vbOK Then Exit Sub

        optNORREVO = ckNORREVO.Checked
        ' Each guarded copy keeps the value that is already loaded, which is the customer's, when
        ' its combo has no selection (index -1).
        If cmbColor.SelectedIndex > -1 Then optHDColor = cmbColor.SelectedItem
        If cmbGlass.SelectedIndex > -1 Then optGLColor = cmbGlass.SelectedItem
        If cmbOptionTop.SelectedIndex > -1 Then optOptionTop = cmbOptionTop.SelectedItem
        If cmbOptionGL.SelectedIndex > -1 Then optOptionGL = cmbOptionGL.SelectedItem
        If cmbHingePivot.SelectedIndex > -1 Then optHingePivot = cmbHingePivot.SelectedItem
        If cmbStdHeavy.SelectedIndex > -1 Then optStdHeavy = cmbStdHeavy.SelectedItem
        ' An entry that maps to undefined leaves the current hinge default unchanged.
        If hinge_toDefaultHinge(cmbDefaultHinge.Text) <> defaultHinges.undefined Then custDefaultHinge = hinge_toDefaultHinge(cmbDefaultHinge.Text)
        If hinge_toDefaultHinge(cmbDefaultPivot.Text) <> defaultHinges.undefined Then custDefaultPivot = hinge_toDefaultHinge(cmbDefaultPivot.Text)
        custDefaultHDMM = ckHDMM.Checked
        custDefaultMiter90 = ckMiter90.Checked
        custDefaultMountOverride = ckTwoPoints.Checked
        If cmbPanelInstallB.SelectedIndex > -1 Then optPanelInstallB = cmbPanelInstallB.SelectedItem
        If cmbPanelInstallW.SelectedIndex > -1 Then optPanelInstallW = cmbPanelInstallW.SelectedItem
        If cmbHandle.SelectedIndex > -1 Then optHandle = cmbHandle.SelectedIndex
        If cmbHandlePositioning.SelectedIndex > -1 Then optHandlePosition = cmbHandlePositioning.SelectedIndex
        ' The handle text is copied as typed, without checks, and can be empty.
        optHandleEdge = txtPE.Text
        optHandleBottom = txtPB.Text
        optHandleHole = cmbHole.Text
        optCompressClip = ckCompressClips.Checked
        optExcludeHinge = ckOptExcludeHinge.Checked
        If cmbGTWoption.SelectedIndex > -1 Then optGTW = cmbGTWoption.SelectedIndex
        If cmbBlockOption.SelectedIndex > -1 Then optSettingBlock = cmbBlockOption.SelectedIndex
        If cmbOptionKD.SelectedIndex > -1 Then optGlazedKD = cmbOptionKD.SelectedItem
        If cmbHngSeal.SelectedIndex > -1 Then optHingeSeal = cmbHngSeal.SelectedIndex
        If cmbDrStrike.SelectedIndex > -1 Then optDoorStriker = cmbDrStrike.SelectedIndex
        If cmbDrSweep.SelectedIndex > -1 Then optDoorSweep = cmbDrSweep.SelectedItem
        If cmbDrDam.SelectedIndex > -1 Then optDoorDam = cmbDrDam.SelectedItem
        If cmbHdrFab.SelectedIndex > -1 Then HeaderFab = cmbHdrFab.SelectedIndex
        If cmbChanFab.SelectedIndex > -1 Then ChannelFab = cmbChanFab.SelectedIndex

        ' Numeric fields go through Decm before they are stored in the numeric settings.
        HngEdgeTop = Decm(txtHngTop.Text)
        HngEdgeBtm = Decm(txtHngBtm.Text)
        vClampEdge = Decm(txtClipEdge.Text)
        ' Checking TwoBtm leaves both flags False, which Load reads back as TwoBtm.
        twoWallOneBtm = TwoWall.Checked
        twoWallTwoBtm = TwoBtmAndWall.Checked
        AutoClamps = ckAutoClamp.Checked
        hClampMin0 = Decm(txtMin0.Text)
        hClampMin1 = Decm(txtMin1.Text)
        hClampMin2 = Decm(txtMin2.Text)
        hClampMin3 = Decm(txtMin3.Text)
        hClampEdge1 = Decm(txtEdge1.Text)
        hClampEdge2 = Decm(txtEdge2.Text)
        hClampEdge3 = Decm(txtEdge3.Text)
        If cmbGTW_Standard.SelectedIndex > -1 Then GTW_Standard = cmbGTW_Standard.SelectedIndex
        If cmbGTW_Offset.SelectedIndex > -1 Then GTW_Offset = cmbGTW_Offset.SelectedIndex

        dedOutside = ckOutside.Checked
        dedFB = cmbFB.Text
        dedSB = cmbSB.Text
        dedOB = cmbOb.Text
        dedPV = cmbPV.Text
        dedBtm = cmbBtmH.Text
        dedBtmP = cmbBtmP.Text
        dedStr = cmbStr.Text
        dedTop = cmbTop.Text
        dedHS = cmbHS.Text
        dedSL = cmbSL.Text
        dedSW = cmbSW.Text
        dedDD = cmbDD.Text
        dedWCL = cmbWCL.Text
        dedWCP = cmbWCP.Text
        dedWHI = cmbWHI.Text
        dedWLO = cmbWLO.Text
        dedWNO = cmbWNO.Text
        dedWHD = cmbWHD.Text
        dedBCL = cmbBCL.Text
        dedBCP = cmbBCP.Text
        dedBHI = cmbBHI.Text
        dedBLO = cmbBLO.Text
        dedBNO = cmbBNO.Text
        dedTCL = cmbTCL.Text
        dedTCP = cmbTCP.Text
        dedTHI = cmbTHI.Text

        ' Must run after every assignment above and before Close, because Close raises FormClosed,
        ' which overwrites these same shared variables from the snapshot.
        saveCustomerPacificDefaults(CustomerNumber)
        Me.Close()
    End Sub

    Private Sub frmDefaults_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Back to the settings of the unit that was open before the customer's were shown.
        If tempFile <> "" AndAlso IO.File.Exists(tempFile) Then
            ' Reloading puts back the values from before the form opened. The file is then
            ' deleted, so a later opening takes a fresh snapshot.
            loadPacificDefaults(tempFile)
            Kill(tempFile)
        End If
    End Sub

End Class
