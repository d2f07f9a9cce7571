Imports System.Xml
''' <summary>
''' Holds the Atl-Hybrid file round trip: saveHybrid and openHybrid only pick a path, and
''' HybridConfigSave and HybridConfigOpen write and read the same module fields and frmHybrid
''' controls under matching element names.
''' </summary>
Module mHybrid
    ''' <summary>
    ''' The grid prices (tbl_atlantic_grid rows: part, description, price) the Atlantic, Hybrid,
    ''' Gulf and Caribbean configurators load on open and clear on close.
    ''' </summary>
    Public GridPrices(,) As String
    ''' <summary>
    ''' Returns the module and camera to a blank Atl-Hybrid state: the Pacific defaults, then the
    ''' Atlantic curb options. Form controls are not touched here.
    ''' </summary>
    Public Sub HybridReset()
        ' Runs first so that the series values set below replace whatever the shared reset leaves
        ' in these fields.
        HeavyReset()
        Product = "Atl-Hybrid"
        ' The glass make-up is fixed for this series (frmHybrid keeps cmbOptionGL disabled).
        optOptionGL = "3/8 Unit"
        ' -1 is the same value an unselected cmbCurb gives, which is how HybridConfigOpen fills
        ' this field.
        AtlCurbOpt = -1
        curbLeveler = False
        ' Kept as text, the same "0" that HybridConfigOpen falls back to when a file has no
        ' curbLevelVal.
        curbLevelVal = "0"
        hasRip = False
    End Sub
#Region "Save File"
    Public Sub saveHybrid()
        Dim fdlg As New SaveFileDialog
        ' Only while lastFolder is empty is it seeded with My Documents and the dialog pointed
        ' there; later calls leave the start folder to the dialog.
        If lastFolder = "" Then
            lastFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            fdlg.InitialDirectory = lastFolder
        End If
        fdlg.Filter = "XML Data|*.xml"
        fdlg.Title = "Save EDI File"
        ' The dialog result is not read; on Cancel a new dialog's FileName stays empty, so the
        ' test below is what skips the save.
        fdlg.ShowDialog()
        If fdlg.FileName <> "" Then HybridConfigSave(fdlg.FileName)
    End Sub
    ''' <summary>
    ''' Writes the configuration under a HeavyConfig root as the Pacific does; the names are the
    ''' keys HybridConfigOpen reads, the side panels use the Euro Glide panel layout.
    ''' </summary>
    Public Sub HybridConfigSave(ByVal File As String)
        Dim xml As New XmlDocument
        ' The root must be HeavyConfig, since the open side's readNode calls search the whole
        ' document for each name.
        xml.LoadXml("<HeavyConfig/>")
        Dim root As XmlNode = xml.SelectSingleNode("//HeavyConfig")
        ' The VB default instance of the form, so the control values come from the form instance
        ' the application shows.
        Dim f As frmHybrid = frmHybrid

        ' HybridConfigOpen checks this value first and refuses any file where it is not exactly
        ' "Atl-Hybrid".
        addElement(xml, root, "Configuration", "Atl-Hybrid")
        addElement(xml, root, "Creator", MyUser(1))
        ' Creator and CreatedDate are written for the record only; HybridConfigOpen does not read
        ' either back.
        addElement(xml, root, "CreatedDate", Today.ToString("M/d/yy"))
        addElement(xml, root, "modifiedDescription", modifiedDescription)
        addElement(xml, root, "additionalNotes", additionalNotes)
        addElement(xml, root, "CameraAngle", getCameraAngle())
        addElement(xml, root, "txtMultiplier", f.txtMultiplier.Text)
        ' Stored under the name "project" although it holds ckFabDoor; the open side reads the
        ' same name back into ckFabDoor.
        addElement(xml, root, "project", f.ckFabDoor.Checked)
        addElement(xml, root, "UnitQty", UnitQty)
        addElement(xml, root, "optNORREVO", optNORREVO)
        ' Colour, glass, curb and handle are stored as list positions, so a file only reopens
        ' correctly while the combo lists keep the same order.
        addElement(xml, root, "cmbColor", f.cmbColor.SelectedIndex)
        addElement(xml, root, "cmbGlass", f.cmbGlass.SelectedIndex)
        ' Top and install choices are stored as the item text, and HybridConfigOpen sets them back
        ' through SelectedItem.
        addElement(xml, root, "cmbOptionTop", f.cmbOptionTop.SelectedItem)
        addElement(xml, root, "cmbPanelInstallB", f.cmbPanelInstallB.SelectedItem)
        addElement(xml, root, "cmbPanelInstallW", f.cmbPanelInstallW.SelectedItem)
        addElement(xml, root, "cmbCurb", f.cmbCurb.SelectedIndex)
        ' Stored as a number; on open the face combo gets HngFace - 1, so for example HngFace 2
        ' selects cmbFace index 1.
        addElement(xml, root, "HngFace", CInt(HngFace))
        addElement(xml, root, "ckTwoPoints", f.ckTwoPoints.Checked)
        addElement(xml, root, "ckHandleLeft", f.ckHandleLeft.Checked)
        addElement(xml, root, "txtDW", f.txtDW.Text)
        addElement(xml, root, "txtDH", f.txtDH.Text)
        addElement(xml, root, "txtUH", f.txtUH.Text)
        addElement(xml, root, "txtTotal", f.txtTotal.Text)
        addElement(xml, root, "lblLev", f.lblLev.Text)
        addElement(xml, root, "lblLW", f.lblLW.Text)
        addElement(xml, root, "lblRW", f.lblRW.Text)
        addElement(xml, root, "lblPlumbDistL", f.lblPlumbDistL.Text)
        addElement(xml, root, "lblPlumbDistR", f.lblPlumbDistR.Text)
        addElement(xml, root, "cmbHandle", f.cmbHandle.SelectedIndex)
        addElement(xml, root, "txtPS", f.txtPS.Text)
        addElement(xml, root, "txtPE", f.txtPE.Text)
        addElement(xml, root, "txtTB", f.txtTB.Text)
        addElement(xml, root, "txtPB", f.txtPB.Text)
        ' Saved from Text rather than an index, so a typed value is kept; a file without it
        ' reopens as "7/16".
        addElement(xml, root, "cmbHole", f.cmbHole.Text)
        ' options (frmHybridOptions) and settings (frmSettings)
        addElement(xml, root, "optGlazedKD", optGlazedKD)
        addElement(xml, root, "optCompressClip", optCompressClip)
        ' Enum-valued settings are written as integers and turned back with CInt on open.
        addElement(xml, root, "HeaderFab", CInt(HeaderFab))
        addElement(xml, root, "ChannelFab", CInt(ChannelFab))
        addElement(xml, root, "optGTW", CInt(optGTW))
        addElement(xml, root, "optSettingBlock", CInt(optSettingBlock))
        addElement(xml, root, "curbLeveler", curbLeveler)
        addElement(xml, root, "curbLevelVal", curbLevelVal)
        addElement(xml, root, "optHandlePosition", CInt(optHandlePosition))
        addElement(xml, root, "optHandleEdge", optHandleEdge)
        addElement(xml, root, "optHandleBottom", optHandleBottom)
        addElement(xml, root, "optHandleHole", optHandleHole)
        addElement(xml, root, "HngEdgeTop", HngEdgeTop)
        addElement(xml, root, "HngEdgeBtm", HngEdgeBtm)
        addElement(xml, root, "vClampEdge", vClampEdge)
        addElement(xml, root, "twoWallOneBtm", twoWallOneBtm)
        addElement(xml, root, "twoWallTwoBtm", twoWallTwoBtm)
        addElement(xml, root, "AutoClamps", AutoClamps)
        addElement(xml, root, "AutoClampTop", AutoClampTop)
        addElement(xml, root, "AutoClampBtm", AutoClampBtm)
        addElement(xml, root, "AutoClampWall", AutoClampWall)
        addElement(xml, root, "AutoClampSeat", AutoClampSeat)
        addElement(xml, root, "hClampMin0", hClampMin0)
        addElement(xml, root, "hClampMin1", hClampMin1)
        addElement(xml, root, "hClampMin2", hClampMin2)
        addElement(xml, root, "hClampMin3", hClampMin3)
        addElement(xml, root, "hClampEdge1", hClampEdge1)
        addElement(xml, root, "hClampEdge2", hClampEdge2)
        addElement(xml, root, "hClampEdge3", hClampEdge3)
        ' deductions (frmDeductions)
        addElement(xml, root, "dedOutside", dedOutside)
        addElement(xml, root, "dedFB", dedFB)
        addElement(xml, root, "dedSB", dedSB)
        addElement(xml, root, "dedOB", dedOB)
        addElement(xml, root, "dedPV", dedPV)
        addElement(xml, root, "dedBtm", dedBtm)
        addElement(xml, root, "dedBtmP", dedBtmP)
        addElement(xml, root, "dedStr", dedStr)
        addElement(xml, root, "dedTop", dedTop)
        addElement(xml, root, "dedHS", dedHS)
        addElement(xml, root, "dedSL", dedSL)
        addElement(xml, root, "dedSW", dedSW)
        addElement(xml, root, "dedDD", dedDD)
        addElement(xml, root, "dedWCL", dedWCL)
        addElement(xml, root, "dedWCP", dedWCP)
        addElement(xml, root, "dedWHI", dedWHI)
        addElement(xml, root, "dedWLO", dedWLO)
        addElement(xml, root, "dedWNO", dedWNO)
        addElement(xml, root, "dedWHD", dedWHD)
        addElement(xml, root, "dedBCL", dedBCL)
        addElement(xml, root, "dedBCP", dedBCP)
        addElement(xml, root, "dedBHI", dedBHI)
        addElement(xml, root, "dedBLO", dedBLO)
        addElement(xml, root, "dedBNO", dedBNO)
        addElement(xml, root, "dedTCL", dedTCL)
        addElement(xml, root, "dedTCP", dedTCP)
        addElement(xml, root, "dedTHI", dedTHI)

        ' The side names "Left" and "Right" must match the names readPanels is given in
        ' HybridConfigOpen.
        mEuroGlide.addPanels(xml, root, "Left", LeftPanel)
        mEuroGlide.addPanels(xml, root, "Right", RightPanel)

        xml.Save(File)
    End Sub
#End Region
#Region "Open File"
    Public Sub openHybrid()
        Dim fdlg As New OpenFileDialog
        If lastFolder = "" Then
            lastFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            fdlg.InitialDirectory = lastFolder
        End If
        fdlg.Filter = "XML Data|*.xml"
        fdlg.Title = "Open EDI File"
        fdlg.ShowDialog()
        If fdlg.FileName <> "" Then HybridConfigOpen(fdlg.FileName)
    End Sub
    ''' <summary>
    ''' Reads a file written by HybridConfigSave. A file of another series is refused and the
    ''' current configuration is kept. Values a file lacks keep their HybridReset defaults.
    ''' </summary>
    Public Sub HybridConfigOpen(ByVal file As String)
        Dim config As New XmlDocument
        ' With no resolver set, external DTDs or entities the file refers to are not fetched while
        ' it loads.
        config.XmlResolver = Nothing
        config.Load(file)
        ' The document node itself is passed, so every readNode lookup starts from the top of the
        ' file.
        Dim x As XmlNode = config
        Dim f As frmHybrid = frmHybrid

        Dim typeNode As String = readNode(x, "Configuration")
        ' The check comes before Loading and HybridReset, so a refused file leaves the current
        ' configuration and controls as they were; for example, a file whose Configuration is
        ' "Pacific" only shows the message.
        If typeNode <> "Atl-Hybrid" Then MsgBox("Configuration: " & typeNode & vbCrLf & "Invalid Configuration Type for this form", vbInformation, "Configuration Load") : Exit Sub

        ' Stays True while fields and controls are filled in, and is cleared only just before the
        ' final redraw calls.
        Loading = True
        ' Many reads below pass the current field as their fallback, so this reset decides what a
        ' missing element turns into.
        HybridReset()

        modifiedDescription = readNode(x, "modifiedDescription")
        additionalNotes = readNode(x, "additionalNotes")
        ' The restored angle is applied only at the end, through Set_3D.
        CameraAngle = readNode(x, "CameraAngle", CameraAngle)
        f.txtMultiplier.Text = readNode(x, "txtMultiplier", "1")
        ' readNode gives text, and the assignment converts it to Boolean; a missing element falls
        ' back to "False".
        f.ckFabDoor.Checked = readNode(x, "project", "False")
        UnitQty = readNode(x, "UnitQty", "1")
        optNORREVO = readNode(x, "optNORREVO", "False")
        ' The check box is not saved on its own; it mirrors the optNORREVO value read just above.
        f.ckNORREVO.Checked = optNORREVO

        optGlazedKD = readNode(x, "optGlazedKD", optGlazedKD)
        optCompressClip = readNode(x, "optCompressClip", optCompressClip)
        HeaderFab = CInt(readNode(x, "HeaderFab", CInt(HeaderFab)))
        ChannelFab = CInt(readNode(x, "ChannelFab", CInt(ChannelFab)))
        optGTW = CInt(readNode(x, "optGTW", CInt(optGTW)))
        optSettingBlock = CInt(readNode(x, "optSettingBlock", CInt(optSettingBlock)))
        ' These two fall back to literals equal to the HybridReset values rather than to the
        ' current field.
        curbLeveler = readNode(x, "curbLeveler", "False")
        curbLevelVal = readNode(x, "curbLevelVal", "0")
        optHandlePosition = CInt(readNode(x, "optHandlePosition", CInt(optHandlePosition)))
        optHandleEdge = readNode(x, "optHandleEdge", optHandleEdge)
        optHandleBottom = readNode(x, "optHandleBottom", optHandleBottom)
        optHandleHole = readNode(x, "optHandleHole", optHandleHole)
        HngEdgeTop = readNode(x, "HngEdgeTop", HngEdgeTop)
        HngEdgeBtm = readNode(x, "HngEdgeBtm", HngEdgeBtm)
        vClampEdge = readNode(x, "vClampEdge", vClampEdge)
        twoWallOneBtm = readNode(x, "twoWallOneBtm", twoWallOneBtm)
        twoWallTwoBtm = readNode(x, "twoWallTwoBtm", twoWallTwoBtm)
        AutoClamps = readNode(x, "AutoClamps", AutoClamps)
        AutoClampTop = readNode(x, "AutoClampTop", AutoClampTop)
        AutoClampBtm = readNode(x, "AutoClampBtm", AutoClampBtm)
        AutoClampWall = readNode(x, "AutoClampWall", AutoClampWall)
        AutoClampSeat = readNode(x, "AutoClampSeat", AutoClampSeat)
        hClampMin0 = readNode(x, "hClampMin0", hClampMin0)
        hClampMin1 = readNode(x, "hClampMin1", hClampMin1)
        hClampMin2 = readNode(x, "hClampMin2", hClampMin2)
        hClampMin3 = readNode(x, "hClampMin3", hClampMin3)
        hClampEdge1 = readNode(x, "hClampEdge1", hClampEdge1)
        hClampEdge2 = readNode(x, "hClampEdge2", hClampEdge2)
        hClampEdge3 = readNode(x, "hClampEdge3", hClampEdge3)
        dedOutside = readNode(x, "dedOutside", dedOutside)
        dedFB = readNode(x, "dedFB", dedFB)
        dedSB = readNode(x, "dedSB", dedSB)
        dedOB = readNode(x, "dedOB", dedOB)
        dedPV = readNode(x, "dedPV", dedPV)
        dedBtm = readNode(x, "dedBtm", dedBtm)
        dedBtmP = readNode(x, "dedBtmP", dedBtmP)
        dedStr = readNode(x, "dedStr", dedStr)
        dedTop = readNode(x, "dedTop", dedTop)
        dedHS = readNode(x, "dedHS", dedHS)
        dedSL = readNode(x, "dedSL", dedSL)
        dedSW = readNode(x, "dedSW", dedSW)
        dedDD = readNode(x, "dedDD", dedDD)
        dedWCL = readNode(x, "dedWCL", dedWCL)
        dedWCP = readNode(x, "dedWCP", dedWCP)
        dedWHI = readNode(x, "dedWHI", dedWHI)
        dedWLO = readNode(x, "dedWLO", dedWLO)
        dedWNO = readNode(x, "dedWNO", dedWNO)
        dedWHD = readNode(x, "dedWHD", dedWHD)
        dedBCL = readNode(x, "dedBCL", dedBCL)
        dedBCP = readNode(x, "dedBCP", dedBCP)
        dedBHI = readNode(x, "dedBHI", dedBHI)
        dedBLO = readNode(x, "dedBLO", dedBLO)
        dedBNO = readNode(x, "dedBNO", dedBNO)
        dedTCL = readNode(x, "dedTCL", dedTCL)
        dedTCP = readNode(x, "dedTCP", dedTCP)
        dedTHI = readNode(x, "dedTHI", dedTHI)

        ' Combo indexes are restored by number, the install and top choices by their text.
        Dim i As Integer = CInt(readNode(x, "cmbColor", "-1"))
        ' Only indexes below the item count are applied. With 5 colours, a stored 7 is skipped and
        ' the current selection stays, while -1 passes and clears the selection.
        If i < f.cmbColor.Items.Count Then f.cmbColor.SelectedIndex = i
        f.cmbGlass.SelectedIndex = CInt(readNode(x, "cmbGlass", "-1"))
        ' The colour fields are read back from the combos, so they hold what the combos actually
        ' accepted, not the raw file values.
        optHDColor = f.cmbColor.SelectedItem
        optGLColor = f.cmbGlass.SelectedItem
        f.cmbOptionTop.SelectedItem = readNode(x, "cmbOptionTop")
        ' Taken from the combo after the text is applied, so the field agrees with what the combo
        ' shows.
        optOptionTop = f.cmbOptionTop.SelectedItem
        ' Not read from the file: the glass make-up always comes from the value HybridReset set.
        f.cmbOptionGL.Text = optOptionGL
        f.cmbPanelInstallB.SelectedItem = readNode(x, "cmbPanelInstallB")
        f.cmbPanelInstallW.SelectedItem = readNode(x, "cmbPanelInstallW")
        optPanelInstallB = f.cmbPanelInstallB.SelectedItem
        optPanelInstallW = f.cmbPanelInstallW.SelectedItem
        f.cmbCurb.SelectedIndex = CInt(readNode(x, "cmbCurb", "-1"))
        ' Follows the combo, so a file without cmbCurb leaves -1, the same as HybridReset.
        AtlCurbOpt = f.cmbCurb.SelectedIndex
        HngFace = CInt(readNode(x, "HngFace", CInt(HngFace)))
        ' The face combo is zero-based while HngFace starts at 1, hence the subtraction.
        f.cmbFace.SelectedIndex = HngFace - 1
        f.ckTwoPoints.Checked = readNode(x, "ckTwoPoints", "False")
        f.ckHandleLeft.Checked = readNode(x, "ckHandleLeft", "False")
        f.txtDW.Text = readNode(x, "txtDW")
        f.txtDH.Text = readNode(x, "txtDH")
        ' Falls back to the door height just read into txtDH, so a file without txtUH gets a unit
        ' as tall as its door.
        f.txtUH.Text = readNode(x, "txtUH", f.txtDH.Text)
        f.txtTotal.Text = readNode(x, "txtTotal")
        f.lblLev.Text = readNode(x, "lblLev", "Level")
        f.lblLW.Text = readNode(x, "lblLW", "Plumb")
        f.lblRW.Text = readNode(x, "lblRW", "Plumb")
        f.lblPlumbDistL.Text = readNode(x, "lblPlumbDistL", "0")
        f.lblPlumbDistR.Text = readNode(x, "lblPlumbDistR", "0")
        ' The handle sizes are set after the handle, whose change handler fills in its standard sizes.
        f.cmbHandle.SelectedIndex = CInt(readNode(x, "cmbHandle", "-1"))
        ' optHandle is taken from the combo's index after the selection change, before the size
        ' boxes below overwrite the standard sizes.
        optHandle = f.cmbHandle.SelectedIndex
        f.txtPS.Text = readNode(x, "txtPS")
        f.txtPE.Text = readNode(x, "txtPE")
        f.txtTB.Text = readNode(x, "txtTB")
        f.txtPB.Text = readNode(x, "txtPB")
        ' Set through Text so a value that is not in the list is still shown.
        f.cmbHole.Text = readNode(x, "cmbHole", "7/16")

        ' The panels are read after HybridReset, so a side with no panel elements keeps the state
        ' the reset left.
        mEuroGlide.readPanels(x, "Left", LeftPanel)
        mEuroGlide.readPanels(x, "Right", RightPanel)

        ' Cleared before the three calls below. setPanels runs first, then the camera is set to
        ' the restored angle, then the form is refreshed.
        Loading = False
        f.setPanels()
        f.Set_3D(CameraAngle)
        f.Display()
    End Sub
#End Region
End Module
