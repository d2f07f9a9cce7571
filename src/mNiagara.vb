Imports System.Xml
Imports QE_Creator.mShowerUnit
Imports QE_Creator.m3dPanel
Module mNiagara
    ''' <summary>
    ''' Module-level document that NiagaraConfigSave reparses its finished XML into before writing
    ''' the file. NiagaraConfigOpen loads into its own local XmlDocument and never touches this one,
    ''' so after an open it still holds whatever was last saved in this session, or an empty
    ''' document if no save has run yet.
    ''' </summary>
    Dim myConfig As New XmlDocument

    ''' <summary>
    ''' Puts every shared setting back to the Niagara defaults. NiagaraConfigOpen calls this before
    ''' reading a file, and many reads there pass the variable's current value as the fallback, so
    ''' these values become the defaults for any element a file lacks.
    ''' </summary>
    Sub NiagaraReset()
        ' The camera position and its three rotations go back to zero, so the reset view does not
        ' depend on the previous unit. Only Z is derived, from the field of view below.
        Camera.X = 0
        Camera.Y = 0
        Camera.rx = 0
        Camera.ry = 0
        Camera.rz = 0
        ' FOV is read here but not reset, so the camera distance follows whatever field of view is
        ' already set, at nine times its value.
        Camera.Z = Camera.FOV * 9

        ' A new tShower object replaces the old one rather than clearing it in place. Any other
        ' variable that still points at the old object keeps seeing its contents.
        Shower = New tShower
        ' NiagaraConfigOpen uses this string as the fallback when a file has no CameraAngle
        ' element, and then passes the result to Set_3D.
        CameraAngle = "0,0,4500,0,0,0"

        branch = ""
        ' Neither Product nor branch is written by NiagaraConfigSave, and nothing in
        ' NiagaraConfigOpen reads them back, so a load leaves them at these values.
        Product = "Niagara"
        ' UnitQty is saved and read back with its own "1" fallback, so a file without it ends up
        ' at the same quantity as a fresh reset.
        UnitQty = 1

        ' NiagaraConfigOpen does not restore DoorPanel from the file. While it is Nothing, the
        ' three door-panel counters below return 0. addNiagaraGTGClamps reads DoorPanel.pHeight
        ' for end-cap panels, so a door panel has to be assigned before those clamps are placed.
        DoorPanel = Nothing
        ' Each side array is left with one empty slot rather than none. The loops here skip
        ' Nothing entries, and addNiagaraGTGClamps tests slot 0 for a return panel.
        ReDim LeftPanel(0)
        ReDim RightPanel(0)
        ' unitBOM and hasMissingPart are cleared with the unit. Neither is saved, so opening a
        ' file never brings back an earlier parts list or missing-part flag.
        unitBOM = Nothing
        hasMissingPart = False
        modifiedDescription = ""
        additionalNotes = ""

        ' When a file is opened, optNORREVO is read first and then copied onto
        ' frmNiagara.ckNORREVO, so the checkbox and the variable start out equal.
        optNORREVO = False
        optHDColor = "" 'adjusted to user settings
        optGLColor = "" 'adjusted to user settings
        ' optOptionGL, optPanelInstallB and optPanelInstallW are not written by NiagaraConfigSave.
        ' The file stores the matching frmNiagara combo selections instead, and NiagaraConfigOpen
        ' assigns only the controls, so these three keep the values set here.
        optOptionGL = "3/8 Panels"
        optPanelInstallB = ""
        optPanelInstallW = ""
        ' NiagaraConfigOpen reads HngFace with a fallback of 1 and then selects cmbFace index
        ' HngFace - 1. The enum's numeric values must therefore stay in step with the order of the
        ' items in that combo.
        HngFace = HingeFaces.Squared

        ' optCompressClip is neither saved nor read, so NiagaraConfigOpen leaves it at this reset
        ' value.
        optCompressClip = False
        ' "Complete Unit" is also the read fallback for optGlazedKD, so a file without that
        ' element matches a fresh reset.
        optGlazedKD = "Complete Unit"
        ' ChannelFab is saved, and it is read back with its current value as the fallback, which
        ' inside NiagaraConfigOpen is this ExactCut.
        ChannelFab = chanFab.ExactCut

        'clamp options
        twoWallOneBtm = True
        ' Automatic placement needs AutoClamps plus the flag for that position; addWallClamps and
        ' addNiagaraFaceClamps check both.
        AutoClamps = True
        AutoClampTop = True
        AutoClampBtm = True
        AutoClampWall = True
        AutoClampSeat = True
        ' The hClampMin and hClampEdge values are written, read back with these numbers as
        ' fallbacks, and otherwise unused in this module. vClampEdge, HeaderFab, HngEdgeTop and
        ' HngEdgeBtm are not reset here. Their reads fall back to the current value, so a file
        ' missing them keeps whatever was already in memory.
        hClampMin0 = 3
        hClampMin1 = 10
        hClampMin2 = 24
        hClampMin3 = 30
        hClampEdge1 = 3
        hClampEdge2 = 4
        hClampEdge3 = 6

        'frame deduct options
        dedOutside = False
        ' Deductions are kept as fraction strings and go to and from the file as text.
        dedWCL = "1/16"
        ' dedFB, dedSB, dedOB, dedPV, dedBtm, dedBtmP, dedStr, dedTop, dedHS, dedSL, dedSW and
        ' dedDD are saved and read beside these but are not reset here. Their reads fall back to
        ' the current value, so a file lacking one of them inherits the number already in memory.
        dedWCP = "1/8"
        dedWHI = "5/16"
        dedWLO = "3/16"
        dedWNO = "1/16"
        dedWHD = "1/8"
        dedBCL = "1/16"
        dedBCP = "1/8"
        dedBHI = "5/16"
        dedBLO = "3/16"
        dedBNO = "1/16"
        dedTCL = "1/16"
        dedTCP = "1/8"
        dedTHI = "5/16"

        'hardware settings
        GTW_U = "0.875, 0.75, 0, 0, 0.75"
        ' Each hardware setting is a single comma-separated string of five numbers. It is stored,
        ' saved and read as one piece of text and is not split apart anywhere in this module.
        GTW_V = "1, 0.75, 0, 0, 1.5"
        GTW_O = "0.875, 0.75, 0, 0, 0"
        GTW_1O = "0.75, 0.75, 0, 0, 0"
        GTW_2O = "1.3125, 0.75, 2.25, 0, 0"

        GTG_135_M = "1.4375, 0.75, 0, 0, 0"
        GTG_90_M = "1.5, 0.875, 0, 0, 0"
        GTG_90_FACE = "1.625, 0.75, 0, 0, 0"
        ' addNiagaraGTGClamps rebuilds GTG_90_RTN from each end-cap panel it handles. This default
        ' therefore lasts only until the first such panel is processed.
        GTG_90_RTN = "1.125, 0.75, 0, 0, 0"
        GTG_180 = "0.875, 0.75, 0, 0, 0.75"
        ' GTG_180F is reset here but neither saved nor read, so it always holds this value after
        ' an open.
        GTG_180F = "0.875, 0.75, 0, 0, 0"

        optSettingBlock = settingBlocks.oneEighth
        ' optGTW is the switch that addWallClamps and addNiagaraFaceClamps test to choose the
        ' fabrication for Clamp-type hardware. Note that NiagaraConfigOpen falls back to 0 for it,
        ' not to Standard.
        optGTW = GTWOptions.Standard

        ' GTW_Standard and GTW_Offset are the two fabrication choices handed to setStdFab.
        ' addWallClamps uses GTW_Offset for either Offset2x2 option, and addNiagaraFaceClamps uses
        ' it for bottom clamps only under Offset2x2_Wall_Btm.
        GTW_Standard = GTWFabOptions.UF
        GTW_Offset = GTWFabOptions.O

    End Sub

#Region "Save File"

    ''' <summary>
    ''' Asks for a file name and saves the current configuration. The dialog result is not checked;
    ''' a cancelled dialog leaves FileName empty, which the test below treats as no save.
    ''' </summary>
    Public Sub saveNiagara()

        ' Holds the chosen path. It stays empty when the dialog returns without a file name, and
        ' the test below then skips the save.
        Dim myFile As String = ""

        Dim SaveEDI As New SaveFileDialog

        ' InitialDirectory is set only when no folder has been remembered yet, after lastFolder is
        ' filled with My Documents.
        If lastFolder = "" Then
            lastFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            SaveEDI.InitialDirectory = lastFolder
        End If

        ' Only .xml files are offered, with the same filter openNiagara uses, so saved files show
        ' up when opening.
        SaveEDI.Filter = "XML Data|*.xml"
        SaveEDI.Title = "Save EDI File"
        SaveEDI.ShowDialog()

        myFile = SaveEDI.FileName

        If myFile <> "" Then
            ' NiagaraConfigSave builds and writes the whole document in this one call. Nothing
            ' here catches an exception from it, so an XML or file error reaches whoever called
            ' saveNiagara.
            NiagaraConfigSave(myFile)
            SaveEDI.RestoreDirectory = False
        End If

    End Sub
    ''' <summary>
    ''' Writes the whole configuration under a HeavyConfig root. Element names must match the ones
    ''' NiagaraConfigOpen and ReadPanel read. If a name is changed here, the saved value is no
    ''' longer read and the reader falls back to its default.
    ''' </summary>
    Sub NiagaraConfigSave(File As String)

        ' A fresh document is built on every save, so no element from an earlier save or open can
        ' end up in the new file.
        Dim xml As New XmlDocument
        ' The root name must stay HeavyConfig, because readPanelSections looks for //HeavyConfig
        ' to find the panel sections when the file is opened.
        xml.LoadXml("<HeavyConfig/>")
        Dim parent As XmlNode
        Dim objXMLNode As XmlNode
        Dim myElement As String
        ' Declared as Object so that strings, Booleans, numbers, enum values and combo
        ' SelectedItem objects can all go through the same addElement call.
        Dim myValue As Object

        'add basic details
        parent = xml.SelectSingleNode("//HeavyConfig")
        ' NiagaraConfigOpen rejects any file whose Configuration is not exactly "Niagara".
        myElement = "Configuration"
        myValue = "Niagara"
        addElement(xml, parent, myElement, myValue)

        ' Each section selects the root again before appending. The lookup always returns the same
        ' HeavyConfig element, so every setting becomes a direct child of the root, in the order
        ' written.
        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "Creator"
        ' Creator and CreatedDate are written for reference only; NiagaraConfigOpen never reads
        ' them back. MyUser(1) is used as it stands.
        myValue = MyUser(1)
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "CreatedDate"
        ' Today's date as month/day/two-digit year, without leading zeros.
        myValue = Today.ToString("M/d/yy")
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "modifiedDescription"
        myValue = modifiedDescription
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "additionalNotes"
        myValue = additionalNotes
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "CameraAngle"
        ' The angle comes from getCameraAngle at save time, not from the CameraAngle variable. The
        ' file therefore holds the view as it is now, and on open that text becomes CameraAngle.
        myValue = getCameraAngle()
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "txtMultiplier"
        ' Saved straight from the frmNiagara controls, so text boxes keep whatever the user typed,
        ' unparsed.
        myValue = frmNiagara.txtMultiplier.Text
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "UnitQty"
        ' Read back with a "1" fallback, which is converted to UnitQty's type on assignment.
        myValue = UnitQty
        addElement(xml, parent, myElement, myValue)

        'pacific options

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "optNORREVO"
        ' The Boolean goes in as Object and is read back with a "False" fallback before being
        ' copied to ckNORREVO.
        myValue = optNORREVO
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "optHDColor"
        myValue = optHDColor
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "optGLColor"
        myValue = optGLColor
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "cmbOptionGL"
        ' The combo's SelectedItem is saved here rather than optOptionGL, and NiagaraConfigOpen
        ' restores only the control. When nothing is selected, SelectedItem is Nothing, and that
        ' is what addElement receives.
        myValue = frmNiagara.cmbOptionGL.SelectedItem
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "HngFace"
        ' HngFace goes in as its enum value. The reader uses it to pick cmbFace index HngFace - 1,
        ' so a stored 1 selects the first item.
        myValue = HngFace
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "cmbPanelInstallB"
        myValue = frmNiagara.cmbPanelInstallB.SelectedItem
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "cmbPanelInstallW"
        myValue = frmNiagara.cmbPanelInstallW.SelectedItem
        addElement(xml, parent, myElement, myValue)


        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "ckTwoPoints"
        ' ckTwoPoints is written among the shower fields but read last in NiagaraConfigOpen, after
        ' the panel sections have been loaded.
        myValue = frmNiagara.ckTwoPoints.Checked
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "txtDW"
        myValue = frmNiagara.txtDW.Text
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "lblLev"
        ' lblLev is a label. Its text is saved and restored, so the label shows the same value
        ' after an open, or "Level" when the element is missing.
        myValue = frmNiagara.lblLev.Text
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "txtDH"
        myValue = frmNiagara.txtDH.Text
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "txtUH"
        myValue = frmNiagara.txtUH.Text
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "cmbHandle"
        myValue = frmNiagara.cmbHandle.SelectedItem
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "ckHandleLeft"
        myValue = frmNiagara.ckHandleLeft.Checked
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "txtPE"
        myValue = frmNiagara.txtPE.Text
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "txtPB"
        myValue = frmNiagara.txtPB.Text
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "txtTB"
        myValue = frmNiagara.txtTB.Text
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "cmbHole"
        ' cmbHole saves Text rather than SelectedItem, so whatever text the box shows is kept. The
        ' reader restores Text and falls back to "7/16".
        myValue = frmNiagara.cmbHole.Text
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "lblRW"
        ' The width labels and the plumb-distance labels are stored as plain label text. On read,
        ' the plumb labels fall back to 0 and the width labels to blank.
        myValue = frmNiagara.lblRW.Text
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "lblLW"
        myValue = frmNiagara.lblLW.Text
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "lblPlumbDistL"
        myValue = frmNiagara.lblPlumbDistL.Text
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "lblPlumbDistR"
        myValue = frmNiagara.lblPlumbDistR.Text
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "optGTW"
        ' optGTW is saved as its enum value. The reader falls back to 0 rather than to the
        ' Standard member NiagaraReset sets.
        myValue = optGTW
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "optSettingBlock"
        myValue = optSettingBlock
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "optGlazedKD"
        myValue = optGlazedKD
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "HeaderFab"
        ' NiagaraReset does not touch HeaderFab, so when this element is missing the read keeps
        ' whatever value is already in memory.
        myValue = HeaderFab
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "ChannelFab"
        myValue = ChannelFab
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "vClampEdge"
        ' vClampEdge is the distance at which addWallClamps and addNiagaraGTGClamps place clamps
        ' from a top or bottom edge. It is not reset, so the saved value is the only thing that
        ' carries it across files.
        myValue = vClampEdge
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "twoWallOneBtm"
        ' twoWallOneBtm chooses between one bottom clamp per end panel and two per panel in
        ' addNiagaraFaceClamps. Either this flag or twoWallTwoBtm adds a bottom wall clamp in
        ' addWallClamps. Both read back as False when missing.
        myValue = twoWallOneBtm
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "twoWallTwoBtm"
        myValue = twoWallTwoBtm
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "AutoClamps"
        ' AutoClamps is the master switch, tested before any automatic wall or bottom clamp is
        ' placed. The four AutoClamp flags after it gate the individual positions.
        myValue = AutoClamps
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "AutoClampTop"
        myValue = AutoClampTop
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "AutoClampBtm"
        myValue = AutoClampBtm
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "AutoClampWall"
        myValue = AutoClampWall
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "AutoClampSeat"
        myValue = AutoClampSeat
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "hClampMin3"
        ' The hClamp values are written in descending order. The reader asks for each one by
        ' element name, so their order in the file does not matter.
        myValue = hClampMin3
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "hClampMin2"
        myValue = hClampMin2
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "hClampMin1"
        myValue = hClampMin1
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "hClampMin0"
        myValue = hClampMin0
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "hClampEdge3"
        myValue = hClampEdge3
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "hClampEdge2"
        myValue = hClampEdge2
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "hClampEdge1"
        myValue = hClampEdge1
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedOutside"
        ' dedOutside is a Boolean. It reads back with False, its reset value, when missing.
        myValue = dedOutside
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedFB"
        ' dedFB through dedDD are not reset by NiagaraReset. Each reads back with its current
        ' value as the fallback, so a file missing one keeps the value already in memory.
        myValue = dedFB
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedSB"
        myValue = dedSB
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedOB"
        myValue = dedOB
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedPV"
        myValue = dedPV
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedBtm"
        myValue = dedBtm
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedBtmP"
        myValue = dedBtmP
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedStr"
        myValue = dedStr
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedTop"
        myValue = dedTop
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedHS"
        myValue = dedHS
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedSL"
        myValue = dedSL
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedSW"
        myValue = dedSW
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedDD"
        myValue = dedDD
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedWCL"
        ' dedWCL through dedTHI go in as fraction text, either the strings set in NiagaraReset or
        ' whatever has replaced them since.
        myValue = dedWCL
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedWCP"
        myValue = dedWCP
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedWHI"
        myValue = dedWHI
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedWLO"
        myValue = dedWLO
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedWNO"
        myValue = dedWNO
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedWHD"
        myValue = dedWHD
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedBCL"
        myValue = dedBCL
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedBCP"
        myValue = dedBCP
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedBHI"
        myValue = dedBHI
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedBLO"
        myValue = dedBLO
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedBNO"
        myValue = dedBNO
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedTCL"
        myValue = dedTCL
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedTCP"
        myValue = dedTCP
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "dedTHI"
        myValue = dedTHI
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "GTW_U"
        ' Each hardware string is written whole and read back whole, with the current string as
        ' the fallback.
        myValue = GTW_U
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "GTW_V"
        myValue = GTW_V
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "GTW_O"
        myValue = GTW_O
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "GTW_1O"
        myValue = GTW_1O
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "GTW_2O"
        myValue = GTW_2O
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "GTG_135_M"
        myValue = GTG_135_M
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "GTG_90_M"
        myValue = GTG_90_M
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "GTG_90_FACE"
        myValue = GTG_90_FACE
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "GTG_90_RTN"
        ' GTG_90_RTN holds whatever addNiagaraGTGClamps last computed, which comes from the most
        ' recently processed end-cap panel.
        myValue = GTG_90_RTN
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "GTG_180"
        ' Only GTG_180 is written here; GTG_180F never reaches the file.
        myValue = GTG_180
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "GTW_Standard"
        ' GTW_Standard and GTW_Offset are saved as enum values and converted back on assignment
        ' when the file is read.
        myValue = GTW_Standard
        addElement(xml, parent, myElement, myValue)

        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "GTW_Offset"
        myValue = GTW_Offset
        addElement(xml, parent, myElement, myValue)

        '_______adding panels to the config
        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "RightPanels"
        ' The RightPanels element holds the panel count as text and the Right1, Right2 elements as
        ' children. ReadPanel loads Right1 through RightN for that count, so the count must match
        ' the numbered children.
        myValue = PanelCount(iLoc.iRight)
        addElement(xml, parent, myElement, myValue)

        '_______Right add
        For n = 0 To UBound(RightPanel)
            If RightPanel(n) IsNot Nothing Then
                ' The RightPanels element was just added under the root, so this finds it as the
                ' parent for the new Right(n+1) container.
                objXMLNode = xml.SelectSingleNode("//RightPanels")
                myElement = "Right" & (n + 1).ToString
                ' An empty container for this panel. Every field written below becomes a child of
                ' it.
                addEmptyElement(xml, objXMLNode, myElement)

                ' Every field written in this block needs a matching read in ReadPanel(XmlNode)
                ' under the same element name, and the Left block repeats this list field for
                ' field.
                With RightPanel(n)

                    ' Each lookup searches from the document root with "//". It finds the intended
                    ' node because Right and Left names are distinct and each number is added only
                    ' once.
                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    ' pType, pLocation and pName have no read fallback in ReadPanel, so a file
                    ' missing one of them gets readNode's own default.
                    myElement = "pType"
                    myValue = .pType
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "pLocation"
                    ' The clamp rules compare pLocation with the iLoc members and with HngLoc, so
                    ' the stored value decides which clamps a panel receives.
                    myValue = .pLocation
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "pName"
                    ' The clamp rules match pName against "Face" and "Full End-Cap Panel", so the
                    ' exact text decides which rules apply to the panel.
                    myValue = .pName
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "pThick"
                    ' pThick reads back as 0.375 when missing. addNiagaraGTGClamps subtracts half
                    ' of it from tCenter to build the return cutout string.
                    myValue = .pThick
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "pGlColor"
                    myValue = .pGlColor
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "pWidth"
                    myValue = .pWidth
                    ' pWidth is the width addNiagaraFaceClamps narrows by half an inch to space
                    ' the bottom clamps. ReadPanel also uses it for the tCenter fallback.
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "tCenter"
                    ' tCenter reads back with pWidth / 2 as its fallback. It feeds the GTG_90_RTN
                    ' value built for end-cap panels.
                    myValue = .tCenter
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "levelL1"
                    myValue = .levelL1
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "levelS1"
                    myValue = .levelS1
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "pSeat1"
                    myValue = .pSeat1
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "levelL2"
                    myValue = .levelL2
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "pRise1"
                    myValue = .pRise1
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "plumbR1"
                    myValue = .plumbR1
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "pSeat2"
                    myValue = .pSeat2
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "levelL3"
                    myValue = .levelL3
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "pRise2"
                    myValue = .pRise2
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "plumbR2"
                    myValue = .plumbR2
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "pHeight"
                    myValue = .pHeight
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "pHeight2"
                    myValue = .pHeight2
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "uHeight"
                    myValue = .uHeight
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "pAngle"
                    ' pAngle is compared with exactly 90 in NiaCountGTG90clamps.
                    myValue = .pAngle
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "pADJ"
                    ' pADJ is a Boolean and reads back as False when missing.
                    myValue = .pADJ
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "tAngle"
                    myValue = .tAngle
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "sMiter"
                    myValue = .sMiter
                    addElement(xml, objXMLNode, myElement, myValue)

                    'add patterns
                    With .mTbars
                        ' The mTbars fields are written as direct children of Right(n+1), not
                        ' inside a sub-element of their own. Their names must not collide with any
                        ' panel field name, and ReadPanel reads them from the same node.
                        objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                        myElement = "mTbarLocation"
                        ' mTbarLocation reads back with a fallback of 1 before it is cast to
                        ' PanelEdges.
                        myValue = .mTbarLocation
                        addElement(xml, objXMLNode, myElement, myValue)

                        objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                        myElement = "mTbarSpan"
                        myValue = .mTbarSpan
                        addElement(xml, objXMLNode, myElement, myValue)

                        objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                        myElement = "mFromEdge"
                        myValue = .mFromEdge
                        addElement(xml, objXMLNode, myElement, myValue)

                        objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                        myElement = "mFromBtm"
                        myValue = .mFromBtm
                        addElement(xml, objXMLNode, myElement, myValue)

                        objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                        myElement = "mHoleSize"
                        myValue = .mHoleSize
                        addElement(xml, objXMLNode, myElement, myValue)

                        objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                        myElement = "mBTB"
                        ' mBTB is a Boolean and reads back as False when missing, while the other
                        ' numeric tbar fields fall back to 0.
                        myValue = .mBTB
                        addElement(xml, objXMLNode, myElement, myValue)

                        objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                        myElement = "mDesc"
                        myValue = .mDesc
                        addElement(xml, objXMLNode, myElement, myValue)

                    End With
                    '_________END patterns add

                    '------------------Clips / Cutouts
                    objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString)
                    myElement = "Hardware"
                    ' Hardware holds the item count as text plus Hardware1, Hardware2 children.
                    ' mHardware must be a non-null array here, since both Length and UBound read
                    ' it.
                    myValue = RightPanel(n).mHardware.Length
                    addElement(xml, objXMLNode, myElement, myValue)

                    ' For a zero-length array UBound is -1, so the loop writes nothing and the
                    ' count written above is 0. ReadPanel reads that back as no hardware items.
                    For h = 0 To UBound(RightPanel(n).mHardware)

                        With RightPanel(n).mHardware(h)

                            ' The path runs through Right(n+1)/Hardware, so each panel's Hardware
                            ' container is found under that panel even though every panel has one
                            ' with the same name.
                            objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString & "/Hardware")
                            myElement = "Hardware" & (h + 1).ToString
                            addEmptyElement(xml, objXMLNode, myElement)

                            ' Each item's fields go into their own HardwareN element. ReadPanel
                            ' casts mHardwareType, mHardwareLocation, mOffsetFrom and mFabDetail
                            ' back to their enum types.
                            objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString & "/Hardware/Hardware" & (h + 1).ToString)
                            myElement = "mHardwareType"
                            myValue = .mHardwareType
                            addElement(xml, objXMLNode, myElement, myValue)

                            objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString & "/Hardware/Hardware" & (h + 1).ToString)
                            myElement = "mHardwareLocation"
                            myValue = .mHardwareLocation
                            addElement(xml, objXMLNode, myElement, myValue)

                            objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString & "/Hardware/Hardware" & (h + 1).ToString)
                            myElement = "mHardwareOffset"
                            myValue = .mHardwareOffset
                            addElement(xml, objXMLNode, myElement, myValue)

                            objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString & "/Hardware/Hardware" & (h + 1).ToString)
                            myElement = "mOffsetFrom"
                            myValue = .mOffsetFrom
                            addElement(xml, objXMLNode, myElement, myValue)

                            objXMLNode = xml.SelectSingleNode("//Right" & (n + 1).ToString & "/Hardware/Hardware" & (h + 1).ToString)
                            myElement = "mFabDetail"
                            myValue = .mFabDetail
                            addElement(xml, objXMLNode, myElement, myValue)

                        End With
                    Next
                    '-------------------End Clips / Cutouts

                End With

            End If
        Next

        'LEFT PANELS ADD
        parent = xml.SelectSingleNode("//HeavyConfig")
        myElement = "LeftPanels"
        ' Same layout as RightPanels: the count as text, with Left1 to LeftN as children.
        myValue = PanelCount(iLoc.iLeft)
        addElement(xml, parent, myElement, myValue)

        For n = 0 To UBound(LeftPanel)
            If LeftPanel(n) IsNot Nothing Then
                ' The LeftPanels element added just above becomes the parent of Left(n+1).
                objXMLNode = xml.SelectSingleNode("//LeftPanels")
                myElement = "Left" & (n + 1).ToString
                addEmptyElement(xml, objXMLNode, myElement)

                ' Same field list and order as the Right block. A field added to one side has to
                ' be added to the other and to ReadPanel, or left and right panels will load
                ' differently.
                With LeftPanel(n)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "pType"
                    myValue = .pType
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "pLocation"
                    myValue = .pLocation
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "pName"
                    myValue = .pName
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "pThick"
                    myValue = .pThick
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "pGlColor"
                    myValue = .pGlColor
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "pWidth"
                    myValue = .pWidth
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "tCenter"
                    myValue = .tCenter
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "levelL1"
                    myValue = .levelL1
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "levelS1"
                    myValue = .levelS1
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "pSeat1"
                    myValue = .pSeat1
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "levelL2"
                    myValue = .levelL2
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "pRise1"
                    myValue = .pRise1
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "plumbR1"
                    myValue = .plumbR1
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "pSeat2"
                    myValue = .pSeat2
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "levelL3"
                    myValue = .levelL3
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "pRise2"
                    myValue = .pRise2
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "plumbR2"
                    myValue = .plumbR2
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "pHeight"
                    myValue = .pHeight
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "pHeight2"
                    myValue = .pHeight2
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "uHeight"
                    myValue = .uHeight
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "pAngle"
                    myValue = .pAngle
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "pADJ"
                    myValue = .pADJ
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "tAngle"
                    myValue = .tAngle
                    addElement(xml, objXMLNode, myElement, myValue)

                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "sMiter"
                    myValue = .sMiter
                    addElement(xml, objXMLNode, myElement, myValue)

                    'add patterns
                    With .mTbars
                        objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                        myElement = "mTbarLocation"
                        myValue = .mTbarLocation
                        addElement(xml, objXMLNode, myElement, myValue)

                        objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                        myElement = "mTbarSpan"
                        myValue = .mTbarSpan
                        addElement(xml, objXMLNode, myElement, myValue)

                        objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                        myElement = "mFromEdge"
                        myValue = .mFromEdge
                        addElement(xml, objXMLNode, myElement, myValue)

                        objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                        myElement = "mFromBtm"
                        myValue = .mFromBtm
                        addElement(xml, objXMLNode, myElement, myValue)

                        objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                        myElement = "mHoleSize"
                        myValue = .mHoleSize
                        addElement(xml, objXMLNode, myElement, myValue)

                        objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                        myElement = "mBTB"
                        myValue = .mBTB
                        addElement(xml, objXMLNode, myElement, myValue)

                        objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                        myElement = "mDesc"
                        myValue = .mDesc
                        addElement(xml, objXMLNode, myElement, myValue)

                    End With
                    '_________END patterns add

                    '------------------Clips / Cutouts
                    objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString)
                    myElement = "Hardware"
                    ' Same rule as the right side: mHardware must be a non-null array, because
                    ' Length and the UBound below both read it.
                    myValue = LeftPanel(n).mHardware.Length
                    addElement(xml, objXMLNode, myElement, myValue)

                    For h = 0 To UBound(LeftPanel(n).mHardware)

                        With LeftPanel(n).mHardware(h)

                            ' The paths under Left(n+1)/Hardware mirror the right side, so each
                            ' item lands under its own panel.
                            objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString & "/Hardware")
                            myElement = "Hardware" & (h + 1).ToString
                            addEmptyElement(xml, objXMLNode, myElement)

                            objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString & "/Hardware/Hardware" & (h + 1).ToString)
                            myElement = "mHardwareType"
                            myValue = .mHardwareType
                            addElement(xml, objXMLNode, myElement, myValue)

                            objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString & "/Hardware/Hardware" & (h + 1).ToString)
                            myElement = "mHardwareLocation"
                            myValue = .mHardwareLocation
                            addElement(xml, objXMLNode, myElement, myValue)

                            objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString & "/Hardware/Hardware" & (h + 1).ToString)
                            myElement = "mHardwareOffset"
                            myValue = .mHardwareOffset
                            addElement(xml, objXMLNode, myElement, myValue)

                            objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString & "/Hardware/Hardware" & (h + 1).ToString)
                            myElement = "mOffsetFrom"
                            myValue = .mOffsetFrom
                            addElement(xml, objXMLNode, myElement, myValue)

                            objXMLNode = xml.SelectSingleNode("//Left" & (n + 1).ToString & "/Hardware/Hardware" & (h + 1).ToString)
                            myElement = "mFabDetail"
                            myValue = .mFabDetail
                            addElement(xml, objXMLNode, myElement, myValue)

                        End With
                    Next
                    '-------------------End Clips / Cutouts

                End With

            End If
        Next

        'save file
        myConfig.LoadXml(xml.OuterXml)
        ' Reparsing into the module-level myConfig keeps a copy of the last saved document. Save
        ' overwrites the chosen file.
        myConfig.Save(File)

    End Sub
#End Region

#Region "Open File"
    ''' <summary>
    ''' Works like saveNiagara: an empty FileName after a cancel skips the load.
    ''' </summary>
    Public Sub openNiagara()

        Dim myFile As String = ""

        Dim SaveEDI As New OpenFileDialog

        If lastFolder = "" Then
            lastFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            SaveEDI.InitialDirectory = lastFolder
        End If

        SaveEDI.Filter = "XML Data|*.xml"
        SaveEDI.Title = "Open EDI File"
        SaveEDI.ShowDialog()

        myFile = SaveEDI.FileName

        If myFile <> "" Then
            ' NiagaraConfigOpen can throw on a missing or malformed file, and nothing here catches
            ' it either, so the exception reaches the caller of openNiagara.
            NiagaraConfigOpen(myFile)
            SaveEDI.RestoreDirectory = False
        End If

    End Sub
    ''' <summary>
    ''' Loads a saved configuration into the shared settings and frmNiagara. A file of another
    ''' configuration type is rejected with a message before anything is reset, so the current setup
    ''' stays as it was.
    ''' </summary>
    Sub NiagaraConfigOpen(file As String)

        Dim xml As New XmlDocument
        ' XmlDocument.Load throws on a missing file or malformed XML; nothing in this method
        ' catches it.
        xml.Load(file)

        ' Every top-level read below starts from the document node, not from the root element, so
        ' readNode has to search below it for each name.
        Dim myXmlNode As XmlNode = xml
        Dim myConfiguration As String
        Dim myElement As String

        'verify what is being opened
        myConfiguration = readNode(myXmlNode, "Configuration")
        ' The check compares against the exact "Niagara" literal that NiagaraConfigSave writes, so
        ' any difference in case or spelling rejects the file.
        If myConfiguration <> "Niagara" Then
            ' Example: a file whose Configuration reads X shows "Configuration: X" and the
            ' invalid-type message, then returns with Loading, the shared settings and the form
            ' untouched.
            MsgBox("Configuration: " & myConfiguration.ToString & vbNewLine & "Invalid Configuration Type for this form", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Configuration Load")
            Exit Sub
        End If

        ' Loading stays True while fields and controls are filled. It is cleared just before
        ' setPanels, Set_3D and Display run.
        Loading = True

        ' Must run before the reads below. Many of them pass the current value as the fallback,
        ' and the panel arrays must start empty.
        NiagaraReset()

        'per iNiagara
        myElement = "modifiedDescription"
        ' No fallback is given, so a missing element gets readNode's own default rather than the
        ' empty string NiagaraReset set.
        modifiedDescription = readNode(myXmlNode, myElement)

        myElement = "additionalNotes"
        additionalNotes = readNode(myXmlNode, myElement)

        myElement = "CameraAngle"
        ' The fallback is the CameraAngle string NiagaraReset has just set.
        CameraAngle = readNode(myXmlNode, myElement, CameraAngle)

        myElement = "txtMultiplier"
        ' The text goes straight into the text box, with "1" for a missing element, and is not
        ' parsed here.
        frmNiagara.txtMultiplier.Text = readNode(myXmlNode, myElement, "1")

        myElement = "UnitQty"
        ' The "1" fallback is text and is converted implicitly to UnitQty's type on assignment.
        UnitQty = readNode(myXmlNode, myElement, "1")

        myElement = "optNORREVO"
        ' The "False" fallback becomes a Boolean through implicit conversion.
        optNORREVO = readNode(myXmlNode, myElement, "False")
        frmNiagara.ckNORREVO.Checked = optNORREVO

        myElement = "optHDColor"
        ' These fallbacks differ from NiagaraReset's empty strings: a file without these elements
        ' loads Silver and Clear.
        optHDColor = readNode(myXmlNode, myElement, "Silver")
        ' The combo is selected by item value, so the shared variable and the control hold the
        ' same colour text.
        frmNiagara.cmbColor.SelectedItem = optHDColor

        myElement = "optGLColor"
        optGLColor = readNode(myXmlNode, myElement, "Clear")
        frmNiagara.cmbGlass.SelectedItem = optGLColor

        myElement = "cmbOptionGL"
        ' Only the control is set. optOptionGL is not assigned here and keeps "3/8 Panels" from
        ' the reset.
        frmNiagara.cmbOptionGL.SelectedItem = readNode(myXmlNode, myElement, "")

        myElement = "HngFace"
        HngFace = readNode(myXmlNode, myElement, 1)
        ' HngFace is stored 1-based against a 0-based combo index, so value 1 selects item 0.
        frmNiagara.cmbFace.SelectedIndex = HngFace - 1

        myElement = "cmbPanelInstallB"
        frmNiagara.cmbPanelInstallB.SelectedItem = readNode(myXmlNode, myElement, "")

        myElement = "cmbPanelInstallW"
        frmNiagara.cmbPanelInstallW.SelectedItem = readNode(myXmlNode, myElement, "")

        myElement = "txtDW"
        ' The text boxes get their saved text back unparsed, or blank when the element is missing.
        frmNiagara.txtDW.Text = readNode(myXmlNode, myElement, "")

        myElement = "lblLev"
        ' "Level" is the same fallback ReadPanel gives levelS1.
        frmNiagara.lblLev.Text = readNode(myXmlNode, myElement, "Level")

        myElement = "txtDH"
        frmNiagara.txtDH.Text = readNode(myXmlNode, myElement, "")

        myElement = "txtUH"
        frmNiagara.txtUH.Text = readNode(myXmlNode, myElement, "")

        myElement = "cmbHandle"
        frmNiagara.cmbHandle.SelectedItem = readNode(myXmlNode, myElement, "")

        myElement = "txtPE"
        frmNiagara.txtPE.Text = readNode(myXmlNode, myElement, "")

        myElement = "txtPB"
        frmNiagara.txtPB.Text = readNode(myXmlNode, myElement, "")

        myElement = "txtTB"
        frmNiagara.txtTB.Text = readNode(myXmlNode, myElement, "")

        myElement = "cmbHole"
        ' "7/16" is the hole size shown when the file has none.
        frmNiagara.cmbHole.Text = readNode(myXmlNode, myElement, "7/16")

        myElement = "ckHandleLeft"
        frmNiagara.ckHandleLeft.Checked = readNode(myXmlNode, myElement, "False")

        myElement = "lblLW"
        frmNiagara.lblLW.Text = readNode(myXmlNode, myElement, "")

        myElement = "lblRW"
        frmNiagara.lblRW.Text = readNode(myXmlNode, myElement, "")

        myElement = "lblPlumbDistL"
        ' The numeric fallback 0 becomes the text "0" when it is assigned to Text.
        frmNiagara.lblPlumbDistL.Text = readNode(myXmlNode, myElement, 0)

        myElement = "lblPlumbDistR"
        frmNiagara.lblPlumbDistR.Text = readNode(myXmlNode, myElement, 0)

        myElement = "optGTW"
        ' optGTW and optSettingBlock fall back to 0, not to the values NiagaraReset sets.
        optGTW = readNode(myXmlNode, myElement, 0)

        myElement = "optSettingBlock"
        optSettingBlock = readNode(myXmlNode, myElement, 0)

        myElement = "optGlazedKD"
        ' Same fallback as NiagaraReset, so a missing element leaves optGlazedKD unchanged by the
        ' load.
        optGlazedKD = readNode(myXmlNode, myElement, "Complete Unit")

        myElement = "HeaderFab"
        ' HeaderFab is not reset, so a file without it keeps the value from before the load.
        HeaderFab = readNode(myXmlNode, myElement, HeaderFab)

        myElement = "ChannelFab"
        ' The fallback here is ExactCut, because the reset above has just run.
        ChannelFab = readNode(myXmlNode, myElement, ChannelFab)

        myElement = "HngEdgeTop"
        ' NiagaraConfigSave does not write HngEdgeTop or HngEdgeBtm. For its own files these fall
        ' back to their current values.
        HngEdgeTop = readNode(myXmlNode, myElement, HngEdgeTop)

        myElement = "HngEdgeBtm"
        HngEdgeBtm = readNode(myXmlNode, myElement, HngEdgeBtm)

        myElement = "vClampEdge"
        ' vClampEdge is not reset. A missing element leaves the earlier value in place, and clamp
        ' placement after the load uses it.
        vClampEdge = readNode(myXmlNode, myElement, vClampEdge)

        myElement = "twoWallOneBtm"
        ' NiagaraReset sets twoWallOneBtm to True, but a file missing these elements loads both as
        ' False.
        twoWallOneBtm = readNode(myXmlNode, myElement, False)

        myElement = "twoWallTwoBtm"
        ' Reads back as False when missing, the same fallback twoWallOneBtm uses.
        twoWallTwoBtm = readNode(myXmlNode, myElement, False)

        myElement = "AutoClamps"
        ' The AutoClamp reads fall back to True, the values the reset gave them.
        AutoClamps = readNode(myXmlNode, myElement, AutoClamps)

        myElement = "AutoClampTop"
        AutoClampTop = readNode(myXmlNode, myElement, AutoClampTop)

        myElement = "AutoClampBtm"
        AutoClampBtm = readNode(myXmlNode, myElement, AutoClampBtm)

        myElement = "AutoClampWall"
        AutoClampWall = readNode(myXmlNode, myElement, AutoClampWall)

        myElement = "AutoClampSeat"
        AutoClampSeat = readNode(myXmlNode, myElement, AutoClampSeat)

        myElement = "hClampMin3"
        ' Falls back to the reset numbers: 30, 24, 10 and 3 for hClampMin3 down to hClampMin0, and
        ' 6, 4 and 3 for hClampEdge3 down to hClampEdge1.
        hClampMin3 = readNode(myXmlNode, myElement, hClampMin3)

        myElement = "hClampMin2"
        hClampMin2 = readNode(myXmlNode, myElement, hClampMin2)

        myElement = "hClampMin1"
        hClampMin1 = readNode(myXmlNode, myElement, hClampMin1)

        myElement = "hClampMin0"
        hClampMin0 = readNode(myXmlNode, myElement, hClampMin0)

        myElement = "hClampEdge3"
        hClampEdge3 = readNode(myXmlNode, myElement, hClampEdge3)

        myElement = "hClampEdge2"
        hClampEdge2 = readNode(myXmlNode, myElement, hClampEdge2)

        myElement = "hClampEdge1"
        hClampEdge1 = readNode(myXmlNode, myElement, hClampEdge1)

        myElement = "dedOutside"
        ' Falls back to False from the reset.
        dedOutside = readNode(myXmlNode, myElement, dedOutside)

        myElement = "dedFB"
        ' dedFB through dedDD are not reset, so a missing one keeps its value from before the
        ' load.
        dedFB = readNode(myXmlNode, myElement, dedFB)

        myElement = "dedSB"
        dedSB = readNode(myXmlNode, myElement, dedSB)

        myElement = "dedOB"
        dedOB = readNode(myXmlNode, myElement, dedOB)

        myElement = "dedPV"
        dedPV = readNode(myXmlNode, myElement, dedPV)

        myElement = "dedBtm"
        dedBtm = readNode(myXmlNode, myElement, dedBtm)

        myElement = "dedBtmP"
        dedBtmP = readNode(myXmlNode, myElement, dedBtmP)

        myElement = "dedStr"
        dedStr = readNode(myXmlNode, myElement, dedStr)

        myElement = "dedTop"
        dedTop = readNode(myXmlNode, myElement, dedTop)

        myElement = "dedHS"
        dedHS = readNode(myXmlNode, myElement, dedHS)

        myElement = "dedSL"
        dedSL = readNode(myXmlNode, myElement, dedSL)

        myElement = "dedSW"
        dedSW = readNode(myXmlNode, myElement, dedSW)

        myElement = "dedDD"
        dedDD = readNode(myXmlNode, myElement, dedDD)

        myElement = "dedWCL"
        ' The W, B and T deductions fall back to the NiagaraReset fraction strings, for example
        ' "1/16" here.
        dedWCL = readNode(myXmlNode, myElement, dedWCL)

        myElement = "dedWCP"
        dedWCP = readNode(myXmlNode, myElement, dedWCP)

        myElement = "dedWHI"
        dedWHI = readNode(myXmlNode, myElement, dedWHI)

        myElement = "dedWLO"
        dedWLO = readNode(myXmlNode, myElement, dedWLO)

        myElement = "dedWNO"
        dedWNO = readNode(myXmlNode, myElement, dedWNO)

        myElement = "dedWHD"
        dedWHD = readNode(myXmlNode, myElement, dedWHD)

        myElement = "dedBCL"
        dedBCL = readNode(myXmlNode, myElement, dedBCL)

        myElement = "dedBCP"
        dedBCP = readNode(myXmlNode, myElement, dedBCP)

        myElement = "dedBHI"
        dedBHI = readNode(myXmlNode, myElement, dedBHI)

        myElement = "dedBLO"
        dedBLO = readNode(myXmlNode, myElement, dedBLO)

        myElement = "dedBNO"
        dedBNO = readNode(myXmlNode, myElement, dedBNO)

        myElement = "dedTCL"
        dedTCL = readNode(myXmlNode, myElement, dedTCL)

        myElement = "dedTCP"
        dedTCP = readNode(myXmlNode, myElement, dedTCP)

        myElement = "dedTHI"
        dedTHI = readNode(myXmlNode, myElement, dedTHI)

        myElement = "GTW_U"
        ' The fallbacks are the NiagaraReset strings. There is no read for GTG_180F.
        GTW_U = readNode(myXmlNode, myElement, GTW_U)

        myElement = "GTW_V"
        GTW_V = readNode(myXmlNode, myElement, GTW_V)

        myElement = "GTW_O"
        GTW_O = readNode(myXmlNode, myElement, GTW_O)

        myElement = "GTW_1O"
        GTW_1O = readNode(myXmlNode, myElement, GTW_1O)

        myElement = "GTW_2O"
        GTW_2O = readNode(myXmlNode, myElement, GTW_2O)

        myElement = "GTG_135_M"
        GTG_135_M = readNode(myXmlNode, myElement, GTG_135_M)

        myElement = "GTG_90_M"
        GTG_90_M = readNode(myXmlNode, myElement, GTG_90_M)

        myElement = "GTG_90_FACE"
        GTG_90_FACE = readNode(myXmlNode, myElement, GTG_90_FACE)

        myElement = "GTG_90_RTN"
        GTG_90_RTN = readNode(myXmlNode, myElement, GTG_90_RTN)

        myElement = "GTG_180"
        GTG_180 = readNode(myXmlNode, myElement, GTG_180)

        myElement = "GTW_Standard"
        ' GTW_Standard falls back to UF and GTW_Offset to O, from the reset.
        GTW_Standard = readNode(myXmlNode, myElement, GTW_Standard)

        myElement = "GTW_Offset"
        GTW_Offset = readNode(myXmlNode, myElement, GTW_Offset)

        'open panels
        readPanelSections(myXmlNode)


        'shower related items
        myElement = "ckTwoPoints"
        ' readPanelSections, called just above, has already filled the panel slots after every
        ' global setting was read. This checkbox is read after the panels, while Loading is still
        ' True.
        frmNiagara.ckTwoPoints.Checked = readNode(myXmlNode, myElement, "False")

        Loading = False
        ' setPanels runs with Loading False and after every panel slot from the file has been
        ' filled.
        frmNiagara.setPanels()
        ' Set_3D receives the CameraAngle read from the file, or the reset value when the element
        ' is absent.
        frmNiagara.Set_3D(CameraAngle)
        ' Display runs last, after Set_3D has applied the camera angle.
        frmNiagara.Display()

    End Sub
    ''' <summary>
    ''' Finds every HeavyConfig element and hands its RightPanels and LeftPanels children to
    ''' ReadPanel. The XmlNode is assigned to an XmlDocument variable, so the caller must pass the
    ''' XmlDocument itself; an element would fail the conversion.
    ''' </summary>
    Private Sub readPanelSections(ByRef myXml As XmlNode)

        Dim xml As New XmlDocument
        xml = myXml
        ' A saved file has a single HeavyConfig root, so this list normally holds one node.
        Dim nodList As XmlNodeList = xml.SelectNodes("//HeavyConfig")

        For Each node As XmlNode In nodList
            Dim child As XmlNode

            ' Every child of the root is visited by index. Only RightPanels and LeftPanels are
            ' acted on, and all the setting elements are passed over.
            For n = 0 To node.ChildNodes.Count - 1

                child = node.ChildNodes(n)

                ' Matching is by element name, so the order of the two panel sections in the file
                ' does not matter.
                Select Case child.Name

                    Case "RightPanels"
                        ReadPanel(child, "R")

                    Case "LeftPanels"
                        ReadPanel(child, "L")

                End Select

            Next n
        Next

    End Sub
    ''' <summary>
    ''' Fills RightPanel for side "R"; any other side value fills LeftPanel. A count of 0 makes the
    ''' bound -1, and the loop does nothing.
    ''' </summary>
    Private Sub ReadPanel(ByRef xml As XmlNode, side As String)

        Dim pCount As Integer
        Dim pnl As XmlNode
        Dim elementName As String

        ' Only the exact string "R" reads the right side. Any other value, including an empty
        ' string, reads LeftPanels.
        If side = "R" Then

            elementName = "RightPanels"
            ' The count is read from the RightPanels node itself. Right(n+1) goes back into slot
            ' n, matching the numbering NiagaraConfigSave uses.
            pCount = readNodeItem(xml, elementName) - 1

            ' Example: a RightPanels count of 3 gives pCount 2, so Right1, Right2 and Right3 go
            ' into slots 0, 1 and 2.
            For n = 0 To pCount
                elementName = "Right" & n + 1
                ' readNodeXml returns the numbered child node, and the one-argument ReadPanel
                ' reads that panel's fields from it.
                pnl = readNodeXml(xml, elementName)
                ' This calls the one-argument ReadPanel function; overload resolution picks it by
                ' the argument count.
                RightPanel(n) = ReadPanel(pnl)
            Next

        Else

            elementName = "LeftPanels"
            ' Same scheme for the left side: LeftN goes into slot N - 1.
            pCount = readNodeItem(xml, elementName) - 1

            For n = 0 To pCount
                elementName = "Left" & n + 1
                pnl = readNodeXml(xml, elementName)
                LeftPanel(n) = ReadPanel(pnl)
            Next

        End If

    End Sub
    ''' <summary>
    ''' Builds one PanelDims from a Right or Left element. Missing elements get the fallbacks given
    ''' here, or readNode's own when none is given.
    ''' </summary>
    Private Function ReadPanel(xml As XmlNode) As PanelDims

        ' Each call builds a new PanelDims, so every slot receives its own object.
        Dim thisPnl As New PanelDims
        Dim elementName As String
        Dim pCount As Integer

        With thisPnl
            elementName = "pType"
            ' pType, pLocation and pName take readNode's default when missing, since no fallback
            ' is given here.
            .pType = readNode(xml, elementName)

            elementName = "pLocation"
            .pLocation = readNode(xml, elementName)

            elementName = "pName"
            .pName = readNode(xml, elementName)

            elementName = "pThick"
            ' 0.375 matches the 3/8 panel default set in NiagaraReset.
            .pThick = readNode(xml, elementName, 0.375)

            elementName = "pGlColor"
            ' "Clear" matches the fallback NiagaraConfigOpen uses for optGLColor.
            .pGlColor = readNode(xml, elementName, "Clear")

            elementName = "pWidth"
            ' No fallback is given, so the tCenter default below depends on what readNode returns
            ' for a missing pWidth.
            .pWidth = readNode(xml, elementName)

            elementName = "tCenter"
            ' pWidth is read first so the centre fallback can use it: a panel 30 wide gets tCenter
            ' 15.
            .tCenter = readNode(xml, elementName, thisPnl.pWidth / 2)

            elementName = "levelL1"
            .levelL1 = readNode(xml, elementName)

            elementName = "levelS1"
            ' "Level" matches the fallback NiagaraConfigOpen uses for lblLev.
            .levelS1 = readNode(xml, elementName, "Level")

            elementName = "pSeat1"
            .pSeat1 = readNode(xml, elementName)

            elementName = "levelL2"
            .levelL2 = readNode(xml, elementName)

            elementName = "pRise1"
            .pRise1 = readNode(xml, elementName)

            elementName = "plumbR1"
            .plumbR1 = readNode(xml, elementName)

            elementName = "pSeat2"
            .pSeat2 = readNode(xml, elementName)

            elementName = "levelL3"
            .levelL3 = readNode(xml, elementName)

            elementName = "pRise2"
            .pRise2 = readNode(xml, elementName)

            elementName = "plumbR2"
            .plumbR2 = readNode(xml, elementName)

            elementName = "pHeight"
            .pHeight = readNode(xml, elementName)

            elementName = "pHeight2"
            .pHeight2 = readNode(xml, elementName)

            elementName = "uHeight"
            .uHeight = readNode(xml, elementName)

            elementName = "pAngle"
            .pAngle = readNode(xml, elementName)

            elementName = "pADJ"
            ' pADJ falls back to False when the element is missing.
            .pADJ = readNode(xml, elementName, False)

            elementName = "tAngle"
            .tAngle = readNode(xml, elementName)

            elementName = "sMiter"
            .sMiter = readNode(xml, elementName)


            'patterns
            With .mTbars
                elementName = "mTbarLocation"
                ' Saved as the enum's number and cast back here.
                .mTbarLocation = CType(readNode(xml, elementName, 1), PanelEdges)

                elementName = "mTbarSpan"
                ' The numeric tbar values fall back to 0, mBTB to False, and mDesc has no
                ' fallback.
                .mTbarSpan = readNode(xml, elementName, 0)

                elementName = "mFromEdge"
                .mFromEdge = readNode(xml, elementName, 0)

                elementName = "mFromBtm"
                .mFromBtm = readNode(xml, elementName, 0)

                elementName = "mHoleSize"
                .mHoleSize = readNode(xml, elementName, 0)

                elementName = "mBTB"
                .mBTB = readNode(xml, elementName, False)

                elementName = "mDesc"
                .mDesc = readNode(xml, elementName)

            End With

            'hardware 
            elementName = "Hardware"
            ' With no Hardware element the count falls back to 0. The bound is then -1, and
            ' mHardware is left as New PanelDims made it.
            pCount = readNodeItem(xml, elementName, 0) - 1

            ' Example: a Hardware count of 2 gives pCount 1, so Hardware1 and Hardware2 are read
            ' into mHardware(0) and mHardware(1).
            For n = 0 To pCount
                ' A Dim with New inside the loop body runs on every pass, so each item starts from
                ' a new pnlHardwareParam.
                Dim mH As New pnlHardwareParam
                elementName = "Hardware" & n + 1
                ' Every field below is read from this HardwareN node, not from the panel node.
                Dim hdwSet As XmlNode = readNodeXml(xml, elementName)

                elementName = "mHardwareType"
                ' The type and the two edge fields have no fallback. A missing one is cast from
                ' readNode's default.
                mH.mHardwareType = CType(readNode(hdwSet, elementName), pnlHardwareTypes)

                elementName = "mHardwareLocation"
                mH.mHardwareLocation = CType(readNode(hdwSet, elementName), PanelEdges)

                elementName = "mHardwareOffset"
                mH.mHardwareOffset = readNode(hdwSet, elementName)

                elementName = "mOffsetFrom"
                mH.mOffsetFrom = CType(readNode(hdwSet, elementName), PanelEdges)

                elementName = "mFabDetail"
                ' mFabDetail falls back to 0 before the cast to cutoutDetails.
                mH.mFabDetail = CType(readNode(hdwSet, elementName, 0), cutoutDetails)

                ' Grows the array by one each pass and keeps earlier items, so after n passes it
                ' holds exactly the items read.
                ReDim Preserve .mHardware(n)
                .mHardware(n) = mH

            Next

        End With

        ' The caller stores the result in the matching RightPanel or LeftPanel slot.
        Return thisPnl
    End Function

#End Region

#Region "Clamp Rules"

    ''' <summary>
    ''' Places wall clamps first, then bottom clamps, on a face panel. Bottom clamps are added only
    ''' when AutoClamps, ClampBtm() and AutoClampBtm all hold.
    ''' </summary>
    Public Sub addNiagaraFaceClamps(ishower As tShower, thisPanel As PanelDims)

        Dim clampOpt As cutoutDetails
        ' addWallClamps applies its own Face-name and end-panel checks. The bottom-clamp code here
        ' checks neither the panel name nor HngLoc.
        addWallClamps(ishower, thisPanel)

        ' The offset fabrication applies to bottom clamps only with Offset2x2_Wall_Btm. Other GTW
        ' options use the standard fabrication, and a bottom type other than Clamp gets none.
        If BtmClampType() = pnlHardwareTypes.Clamp And optGTW = GTWOptions.Offset2x2_Wall_Btm Then
            ' setStdFab turns the stored GTW_Offset choice into the cutoutDetails value given to
            ' each bottom clamp.
            clampOpt = setStdFab(GTW_Offset)
        ElseIf BtmClampType() = pnlHardwareTypes.Clamp Then
            clampOpt = setStdFab(GTW_Standard)
        Else
            ' A bottom hardware type other than Clamp is placed with no cutout detail.
            clampOpt = cutoutDetails.none
        End If

        If AutoClamps = True And ClampBtm() = True Then
            If AutoClampBtm = True Then

                ' Clamps are spaced on a width half an inch narrower than the glass: a panel 36
                ' wide gives 35.5 to ClampStepover.
                Dim cWidth As Single = CSng(thisPanel.pWidth - 0.5)
                ' ClampStepover gives the distance from the chosen edge for the bottom clamps,
                ' based on the narrowed width.
                Dim stepOver As Single = ClampStepover(cWidth)
                Dim clampCenter As Single = RoundUp16(cWidth / 2)

                ' With one bottom clamp, an end panel gets it measured from the edge away from its
                ' wall. A left end panel measures from the right edge, and a right end panel from
                ' the left. A panel that ends both sides gets two clamps, and a middle panel gets
                ' none.
                If twoWallOneBtm = True Then
                    If thisPanel.lastPanelLeft = True Then AddHardware_3D(ishower, thisPanel, BtmClampType(), PanelEdges.BtmEdge, stepOver, PanelEdges.RightEdge, clampOpt)
                    If thisPanel.lastPanelRight = True Then AddHardware_3D(ishower, thisPanel, BtmClampType(), PanelEdges.BtmEdge, stepOver, PanelEdges.LeftEdge, clampOpt)
                Else
                    ' Otherwise every panel gets two bottom clamps, one stepped in from each edge.
                    AddHardware_3D(ishower, thisPanel, BtmClampType(), PanelEdges.BtmEdge, stepOver, PanelEdges.RightEdge, clampOpt)
                    AddHardware_3D(ishower, thisPanel, BtmClampType(), PanelEdges.BtmEdge, stepOver, PanelEdges.LeftEdge, clampOpt)
                End If

            End If
        End If


    End Sub

    ''' <summary>
    ''' Adds wall clamps only on "Face" panels that end a run at the left or right. AutoClamps,
    ''' AutoClampWall and ClampWall() must all allow it.
    ''' </summary>
    Private Sub addWallClamps(ishower As tShower, thisPanel As PanelDims)

        Dim clampOpt As cutoutDetails

        ' Only Clamp-type wall hardware gets a fabrication. Any other type is placed with none.
        If WallClampType() = pnlHardwareTypes.Clamp Then
            ' The hinge-side-only variants apply only to the panel at HngLoc. On any other panel
            ' they fall through to the standard fabrication.
            If optGTW = GTWOptions.HD_Offset2H OrElse (optGTW = GTWOptions.HD_Offset2H_hngSideOnly AndAlso thisPanel.pLocation = HngLoc) Then
                ' The cases are tested in order and the first match wins, so HD_Offset2H takes
                ' precedence over the 1H variants.
                clampOpt = cutoutDetails.GTW_2O
            ElseIf optGTW = GTWOptions.HD_Offset1H OrElse (optGTW = GTWOptions.HD_Offset1H_hngSideOnly AndAlso thisPanel.pLocation = HngLoc) Then
                clampOpt = cutoutDetails.GTW_1O
            ElseIf optGTW = GTWOptions.Offset2x2_Wall Or optGTW = GTWOptions.Offset2x2_Wall_Btm Then
                clampOpt = setStdFab(GTW_Offset)
            Else
                ' Every remaining option, including Standard, uses GTW_Standard.
                clampOpt = setStdFab(GTW_Standard)
            End If
        Else
            clampOpt = cutoutDetails.none
        End If

        ' The fabrication above is chosen before these checks, so it is computed even when no
        ' clamp ends up being placed.
        If AutoClamps = True AndAlso AutoClampWall = True Then
            If ClampWall() = True Then
                ' pName must be exactly "Face". End-cap panels get their edge hardware from
                ' addNiagaraGTGClamps instead.
                If thisPanel.lastPanelLeft = True And thisPanel.pName = "Face" Then
                    ' The top wall clamp is always added. A bottom clamp on the wall edge is added
                    ' only in either two-wall mode. Both sit vClampEdge from their edge.
                    AddHardware_3D(ishower, thisPanel, WallClampType(), PanelEdges.LeftEdge, vClampEdge, PanelEdges.TopEdge, clampOpt)
                    If twoWallOneBtm = True Or twoWallTwoBtm = True Then AddHardware_3D(ishower, thisPanel, WallClampType(), PanelEdges.LeftEdge, vClampEdge, PanelEdges.BtmEdge, clampOpt)
                End If
                ' This is tested separately from the left side, so a panel that is last on both
                ' sides gets wall clamps on both edges.
                If thisPanel.lastPanelRight = True And thisPanel.pName = "Face" Then
                    AddHardware_3D(ishower, thisPanel, WallClampType(), PanelEdges.RightEdge, vClampEdge, PanelEdges.TopEdge, clampOpt)
                    If twoWallOneBtm = True Or twoWallTwoBtm = True Then AddHardware_3D(ishower, thisPanel, WallClampType(), PanelEdges.RightEdge, vClampEdge, PanelEdges.BtmEdge, clampOpt)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds glass-to-glass clamps for "Face" and "Full End-Cap Panel" panels only. Any other name
    ''' exits before a setting is changed.
    ''' </summary>
    Sub addNiagaraGTGClamps(ishower As tShower, thisPanel As PanelDims)

        Dim clampOpt As cutoutDetails
        ' The names must match exactly, so a panel with any other pName gets no GTG clamps and
        ' leaves both GTG strings unchanged.
        If thisPanel.pName <> "Face" And thisPanel.pName <> "Full End-Cap Panel" Then Exit Sub

        If thisPanel.pName = "Face" Then
            ' Overwrites the module-level setting on each call, and that value is what
            ' NiagaraConfigSave later writes.
            GTG_90_FACE = "0.9375" & ", " & "0.625" & ", 0, 0, 0"
            ' Face panels use the GTG_90_FACE cutout and end-cap panels use GTG_90_RTN, each
            ' paired with the string set beside it.
            clampOpt = cutoutDetails.GTG_90_FACE
        Else
            ' Example: tCenter 15 and pThick 0.375 give 15 - 0.1875 - 0.9375 = 13.875, so the
            ' string is "13.875, 0.625, 0, 0, 0".
            GTG_90_RTN = (thisPanel.tCenter - (thisPanel.pThick / 2) - 0.9375).ToString & ", " & "0.625" & ", 0, 0, 0"
            clampOpt = cutoutDetails.GTG_90_RTN
        End If

        'horz clamps
        If thisPanel.pLocation = iLoc.iLeft And thisPanel.pName = "Full End-Cap Panel" Then
            ' This offset is measured from the top edge, and DoorPanel must be set. Example:
            ' pHeight 76, panelTopDeduct() 0.25, door height 72 and vClampEdge 3 give 76 - 0.25 -
            ' 72 + 3 = 6.75.
            Dim myHeight As Double = thisPanel.pHeight - mPacificGlassCalculation.panelTopDeduct() - DoorPanel.pHeight + vClampEdge
            ' A left end cap gets two GTG clamps on its left edge: one measured down from the top
            ' by myHeight, and one vClampEdge up from the bottom. AddHardware_3D takes the offset
            ' as Single, so the Double is narrowed with CSng.
            AddHardware_3D(ishower, thisPanel, pnlHardwareTypes.GTG, PanelEdges.LeftEdge, CSng(myHeight), PanelEdges.TopEdge, clampOpt)
            AddHardware_3D(ishower, thisPanel, pnlHardwareTypes.GTG, PanelEdges.LeftEdge, vClampEdge, PanelEdges.BtmEdge, clampOpt)
        End If
        ' The right end cap mirrors the left on its right edge, with the same height formula and
        ' the same bottom offset.
        If thisPanel.pLocation = iLoc.iRight And thisPanel.pName = "Full End-Cap Panel" Then
            Dim myHeight As Double = thisPanel.pHeight - mPacificGlassCalculation.panelTopDeduct() - DoorPanel.pHeight + vClampEdge
            AddHardware_3D(ishower, thisPanel, pnlHardwareTypes.GTG, PanelEdges.RightEdge, CSng(myHeight), PanelEdges.TopEdge, clampOpt)
            AddHardware_3D(ishower, thisPanel, pnlHardwareTypes.GTG, PanelEdges.RightEdge, vClampEdge, PanelEdges.BtmEdge, clampOpt)
        End If

        'vert clamps
        If thisPanel.pLocation = iLoc.iNiaFace Then
            ' Only slot 0 of each side array is checked for a return panel.
            If LeftPanel(0) IsNot Nothing Then
                ' A face panel at iNiaFace gets two GTG clamps for each joined side, one
                ' vClampEdge from the top and one vClampEdge from the bottom.
                AddHardware_3D(ishower, thisPanel, pnlHardwareTypes.GTG, PanelEdges.LeftEdge, vClampEdge, PanelEdges.TopEdge, clampOpt)
                AddHardware_3D(ishower, thisPanel, pnlHardwareTypes.GTG, PanelEdges.LeftEdge, vClampEdge, PanelEdges.BtmEdge, clampOpt)
            End If
            ' The right side is tested independently, so a face panel with returns on both sides
            ' gets four GTG clamps.
            If RightPanel(0) IsNot Nothing Then
                AddHardware_3D(ishower, thisPanel, pnlHardwareTypes.GTG, PanelEdges.RightEdge, vClampEdge, PanelEdges.TopEdge, clampOpt)
                AddHardware_3D(ishower, thisPanel, pnlHardwareTypes.GTG, PanelEdges.RightEdge, vClampEdge, PanelEdges.BtmEdge, clampOpt)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Counts NoFab hardware on the door panel. Side-edge items count only on a side where the door
    ''' panel is the last panel; bottom-edge items always count. Returns 0 when DoorPanel is
    ''' Nothing.
    ''' </summary>
    Public Function NiaCountGTWclips() As Integer

        ' The function name is the running total. Exit Function here returns its starting value,
        ' 0.
        If DoorPanel Is Nothing Then Exit Function

        ' mClamps must be a non-null array, because UBound reads it.
        For n = 0 To UBound(DoorPanel.mClamps)
            ' An item's location matches at most one of the three edge tests, so each item adds at
            ' most 1. Example: a door panel that is last on the right only, with NoFab items on
            ' its right, left and bottom edges, counts 2, because the left item is skipped.
            If DoorPanel.mClamps(n).mHardwareLocation = PanelEdges.RightEdge AndAlso DoorPanel.lastPanelRight = True Then
                If DoorPanel.mClamps(n).mHardwareType = pnlHardwareTypes.NoFab Then
                    NiaCountGTWclips += 1
                End If
            End If
            If DoorPanel.mClamps(n).mHardwareLocation = PanelEdges.LeftEdge AndAlso DoorPanel.lastPanelLeft = True Then
                If DoorPanel.mClamps(n).mHardwareType = pnlHardwareTypes.NoFab Then
                    NiaCountGTWclips += 1
                End If
            End If
            If DoorPanel.mClamps(n).mHardwareLocation = PanelEdges.BtmEdge Then
                If DoorPanel.mClamps(n).mHardwareType = pnlHardwareTypes.NoFab Then
                    NiaCountGTWclips += 1
                End If
            End If
        Next

    End Function
    ''' <summary>
    ''' Same rule as NiaCountGTWclips, but it counts the Clamp type instead of NoFab.
    ''' </summary>
    Public Function NiaCountGTWclamps() As Integer

        ' Same Nothing guard, mClamps requirement and counting rule as NiaCountGTWclips.
        If DoorPanel Is Nothing Then Exit Function

        For n = 0 To UBound(DoorPanel.mClamps)
            ' Example: a door panel that is last on the left only, with Clamp items on its left,
            ' right and bottom edges, counts 2: the left item and the bottom item.
            If DoorPanel.mClamps(n).mHardwareLocation = PanelEdges.RightEdge AndAlso DoorPanel.lastPanelRight = True Then
                If DoorPanel.mClamps(n).mHardwareType = pnlHardwareTypes.Clamp Then
                    NiaCountGTWclamps += 1
                End If
            End If
            If DoorPanel.mClamps(n).mHardwareLocation = PanelEdges.LeftEdge AndAlso DoorPanel.lastPanelLeft = True Then
                If DoorPanel.mClamps(n).mHardwareType = pnlHardwareTypes.Clamp Then
                    NiaCountGTWclamps += 1
                End If
            End If
            If DoorPanel.mClamps(n).mHardwareLocation = PanelEdges.BtmEdge Then
                If DoorPanel.mClamps(n).mHardwareType = pnlHardwareTypes.Clamp Then
                    NiaCountGTWclamps += 1
                End If
            End If
        Next

    End Function
    ''' <summary>
    ''' Counts only side-edge Clamp items at a wall end. Bottom clamps are left out, unlike in
    ''' NiaCountGTWclamps.
    ''' </summary>
    Public Function NiaCountGTWclampsAtWall() As Integer

        If DoorPanel Is Nothing Then Exit Function
        ' Each side is scanned in its own pass, and only when the door panel ends on that side.
        If DoorPanel.lastPanelLeft = True Then
            For n = 0 To UBound(DoorPanel.mClamps)
                ' Example: a door panel last on both sides, with Clamp items on its left, right
                ' and bottom edges, counts 2, because the bottom item is never counted here.
                If DoorPanel.mClamps(n).mHardwareLocation = PanelEdges.LeftEdge AndAlso DoorPanel.lastPanelLeft = True Then
                    If DoorPanel.mClamps(n).mHardwareType = pnlHardwareTypes.Clamp Then
                        NiaCountGTWclampsAtWall += 1
                    End If
                End If
            Next
        End If

        If DoorPanel.lastPanelRight = True Then
            For n = 0 To UBound(DoorPanel.mClamps)
                If DoorPanel.mClamps(n).mHardwareLocation = PanelEdges.RightEdge AndAlso DoorPanel.lastPanelRight = True Then
                    If DoorPanel.mClamps(n).mHardwareType = pnlHardwareTypes.Clamp Then
                        NiaCountGTWclampsAtWall += 1
                    End If
                End If
            Next
        End If

    End Function
    ''' <summary>
    ''' Counts GTG hardware on panels at exactly 90 degrees: left-side panels on their LeftEdge,
    ''' right-side panels on their RightEdge.
    ''' </summary>
    Public Function NiaCountGTG90clamps() As Integer

        ' The loop bound comes from LeftPanel but is also used to index RightPanel, so RightPanel
        ' must have at least as many slots.
        For n = 0 To UBound(LeftPanel)
            ' A Nothing slot on either side is skipped, so the one empty slot NiagaraReset leaves
            ' adds nothing.
            If LeftPanel(n) IsNot Nothing Then
                ' The comparison is exact, so a panel at 89.9 or at 135 is skipped.
                If LeftPanel(n).pAngle = 90 Then

                    For c = 0 To UBound(LeftPanel(n).mClamps)

                        ' Left-side panels count only GTG items on their LeftEdge.
                        If LeftPanel(n).mClamps(c).mHardwareLocation = PanelEdges.LeftEdge Then
                            If LeftPanel(n).mClamps(c).mHardwareType = pnlHardwareTypes.GTG Then
                                NiaCountGTG90clamps += 1
                            End If
                        End If

                    Next
                End If
            End If

            If RightPanel(n) IsNot Nothing Then
                If RightPanel(n).pAngle = 90 Then

                    For c = 0 To UBound(RightPanel(n).mClamps)

                        ' Right-side panels count only GTG items on their RightEdge. Example: a
                        ' left panel at 90 with two LeftEdge GTG items, plus a right panel at 135,
                        ' gives 2.
                        If RightPanel(n).mClamps(c).mHardwareLocation = PanelEdges.RightEdge Then
                            If RightPanel(n).mClamps(c).mHardwareType = pnlHardwareTypes.GTG Then
                                NiaCountGTG90clamps += 1
                            End If
                        End If

                    Next
                End If
            End If

        Next

    End Function

#End Region

End Module
