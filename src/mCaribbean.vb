Imports System.Xml
Module mCaribbean
    ''' <summary>
    ''' Door mounting; the values are frmCaribbean/frmCarHybrid cmbDoor indexes.
    ''' </summary>
    Public Enum CarDoorOpts
        JambMount
        WallMount
    End Enum
    Public CarDoorOpt As CarDoorOpts
    ''' <summary>
    ''' cmbColor and cmbGlass indexes of frmCaribbean.
    ''' </summary>
    Public CarColorOpt As Integer
    Public CarGlassOpt As Integer
    ''' <summary>
    ''' A third hinge at mid height of the door.
    ''' </summary>
    Public Car3Hinges As Boolean

    ''' <summary>
    ''' The door hinges on the side away from the handle: handle left gives iDoorRight, handle
    ''' right gives iDoorLeft, anything else iTransom (0).
    ''' </summary>
    Public Function CarDoorHingeLoc() As m3dPanel.iLoc
        If mPacific.optHandleLocation = m3dPanel.iLoc.iLeft Then Return m3dPanel.iLoc.iDoorRight
        If mPacific.optHandleLocation = m3dPanel.iLoc.iRight Then Return m3dPanel.iLoc.iDoorLeft
        Return m3dPanel.iLoc.iTransom
    End Function
    ''' <summary>
    ''' Returns the module and camera to a blank Caribbean state; the Atlantic options the series
    ''' shares go back to their first choices. Form controls are not touched here.
    ''' </summary>
    Public Sub CaribbeanReset()
        CarSeriesReset("Caribbean")
    End Sub
    ''' <summary>
    ''' The reset shared by the Caribbean and the Car-Hybrid series.
    ''' </summary>
    Public Sub CarSeriesReset(ByVal series As String)
        Camera.X = 0
        Camera.Y = 0
        Camera.rx = 0
        Camera.ry = 0
        Camera.rz = 0
        Camera.Z = Camera.FOV * 9

        Shower = New tShower
        CameraAngle = "0,0,4500,0,0,0"
        branch = ""
        Product = series
        UnitQty = 1

        DoorPanel = Nothing
        ReDim LeftPanel(2)
        ReDim RightPanel(2)
        unitBOM = Nothing
        hasMissingPart = False
        modifiedDescription = ""
        additionalNotes = ""
        optHDColor = ""
        optGLColor = ""
        optNORREVO = False
        optGlazedKD = "Complete Unit"
        optHandle = mPacific.DrHandle.Cpull_8
        optHandlePosition = mPacific.HandlePositions.System
        optHandleEdge = "3"
        optHandleBottom = "36"
        optHandleHole = "7/16"
        HeaderFab = mPacific.hdrFab.Plus2Mitered
        ChannelFab = mPacific.chanFab.ExactCut
        threshold = False

        ' -1 matches no member and marks "nothing chosen", as the combos start empty.
        CarDoorOpt = -1
        CarColorOpt = -1
        CarGlassOpt = -1
        Car3Hinges = False
        AtlCurbOpt = mAtlantic.AtlCurbOpts.Full
        AtlBaseOptL = mAtlantic.AtlBaseOpts.Thold
        AtlBaseOptR = mAtlantic.AtlBaseOpts.Thold
        curbLeveler = False
        curbLevelVal = "0"
        hasRip = False
    End Sub
#Region "Save File"
    Public Sub saveCaribbean()
        Dim theFile As String = CarFileDialog(New SaveFileDialog, "Save EDI File")
        If theFile <> "" Then CaribbeanConfigSave(theFile)
    End Sub
    ''' <summary>
    ''' Asks for an XML file; cancelling gives "". lastFolder seeds the folder only when empty.
    ''' </summary>
    Public Function CarFileDialog(ByVal fdlg As FileDialog, ByVal title As String) As String
        If lastFolder = "" Then
            lastFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            fdlg.InitialDirectory = lastFolder
        End If
        fdlg.Filter = "XML Data|*.xml"
        fdlg.Title = title
        fdlg.ShowDialog()
        fdlg.RestoreDirectory = False
        Return fdlg.FileName
    End Function
    ''' <summary>
    ''' Writes the configuration under a CaribbeanConfig root; CaribbeanConfigOpen reads it back
    ''' by the same names. Panels use the Pacific panel layout.
    ''' </summary>
    Public Sub CaribbeanConfigSave(ByVal File As String)
        Dim xml As New XmlDocument
        xml.LoadXml("<CaribbeanConfig/>")
        Dim root As XmlNode = xml.SelectSingleNode("//CaribbeanConfig")
        Dim f As frmCaribbean = frmCaribbean

        addCarHeader(xml, root, "Caribbean")
        addElement(xml, root, "txtMultiplier", f.txtMultiplier.Text)
        addElement(xml, root, "project", f.ckFabDoor.Checked)
        addElement(xml, root, "cmbColor", f.cmbColor.SelectedItem)
        addElement(xml, root, "cmbGlass", f.cmbGlass.SelectedItem)
        addElement(xml, root, "cmbDoor", f.cmbDoor.SelectedIndex)
        addElement(xml, root, "cmbCurb", f.cmbCurb.SelectedIndex)
        addElement(xml, root, "cmbBaseL", f.cmbBaseL.SelectedIndex)
        addElement(xml, root, "cmbBaseR", f.cmbBaseR.SelectedIndex)
        addElement(xml, root, "cmbHandle", f.cmbHandle.SelectedIndex)
        addElement(xml, root, "ck3Hinge", f.ck3Hinge.Checked)
        addElement(xml, root, "ckHandleLeft", f.ckHandleLeft.Checked)
        addElement(xml, root, "txtDW", f.txtDW.Text)
        addElement(xml, root, "txtDH", f.txtDH.Text)
        addElement(xml, root, "txtTotal", f.txtTotal.Text)
        addElement(xml, root, "lblLev", f.lblLev.Text)
        addElement(xml, root, "lblLW", f.lblLW.Text)
        addElement(xml, root, "lblRW", f.lblRW.Text)
        addElement(xml, root, "lblPlumbDistL", f.lblPlumbDistL.Text)
        addElement(xml, root, "lblPlumbDistR", f.lblPlumbDistR.Text)
        addElement(xml, root, "txtPS", f.txtPS.Text)
        addElement(xml, root, "txtPE", f.txtPE.Text)
        addElement(xml, root, "txtTB", f.txtTB.Text)
        addElement(xml, root, "txtPB", f.txtPB.Text)
        addElement(xml, root, "cmbHole", f.cmbHole.Text)

        addPanels(xml, root, "Left", LeftPanel)
        addPanels(xml, root, "Right", RightPanel)
        xml.Save(File)
    End Sub
    ''' <summary>
    ''' The header and the module options both Car series keep.
    ''' </summary>
    Public Sub addCarHeader(xml As XmlDocument, root As XmlNode, series As String)
        addElement(xml, root, "Configuration", series)
        addElement(xml, root, "Creator", MyUser(1))
        addElement(xml, root, "CreatedDate", Today.ToString("M/d/yy"))
        addElement(xml, root, "modifiedDescription", modifiedDescription)
        addElement(xml, root, "additionalNotes", additionalNotes)
        addElement(xml, root, "CameraAngle", getCameraAngle())
        addElement(xml, root, "UnitQty", UnitQty)
        addElement(xml, root, "optNORREVO", optNORREVO)
        addElement(xml, root, "optHDColor", optHDColor)
        addElement(xml, root, "optGLColor", optGLColor)
        addElement(xml, root, "optGlazedKD", optGlazedKD)
        addElement(xml, root, "HeaderFab", CInt(HeaderFab))
        addElement(xml, root, "ChannelFab", CInt(ChannelFab))
        addElement(xml, root, "optHandlePosition", CInt(optHandlePosition))
        addElement(xml, root, "optHandleEdge", optHandleEdge)
        addElement(xml, root, "optHandleBottom", optHandleBottom)
        addElement(xml, root, "optHandleHole", optHandleHole)
        addElement(xml, root, "curbLeveler", curbLeveler)
        addElement(xml, root, "curbLevelVal", curbLevelVal)
    End Sub
#End Region
#Region "Open File"
    Public Sub openCaribbean()
        Dim theFile As String = CarFileDialog(New OpenFileDialog, "Open EDI File")
        If theFile <> "" Then CaribbeanConfigOpen(theFile)
    End Sub
    ''' <summary>
    ''' Reads a file written by CaribbeanConfigSave. A file of another series is refused and the
    ''' current configuration is kept.
    ''' </summary>
    Public Sub CaribbeanConfigOpen(ByVal file As String)
        Dim x As XmlNode = readCarHeader(file, "Caribbean")
        If x Is Nothing Then Exit Sub
        Dim f As frmCaribbean = frmCaribbean

        f.txtMultiplier.Text = readNode(x, "txtMultiplier", "1")
        f.ckFabDoor.Checked = readNode(x, "project", "False")
        f.ckNORREVO.Checked = optNORREVO
        f.cmbColor.SelectedItem = readNode(x, "cmbColor")
        f.cmbGlass.SelectedItem = readNode(x, "cmbGlass")
        f.cmbDoor.SelectedIndex = CInt(readNode(x, "cmbDoor", "-1"))
        f.cmbCurb.SelectedIndex = CInt(readNode(x, "cmbCurb", "0"))
        f.cmbBaseL.SelectedIndex = CInt(readNode(x, "cmbBaseL", "0"))
        f.cmbBaseR.SelectedIndex = CInt(readNode(x, "cmbBaseR", "0"))
        f.cmbHandle.SelectedIndex = CInt(readNode(x, "cmbHandle", "-1"))
        f.ck3Hinge.Checked = readNode(x, "ck3Hinge", "False")
        f.ckHandleLeft.Checked = readNode(x, "ckHandleLeft", "False")
        f.txtDW.Text = readNode(x, "txtDW")
        f.txtDH.Text = readNode(x, "txtDH")
        f.txtTotal.Text = readNode(x, "txtTotal", "0")
        f.lblLev.Text = readNode(x, "lblLev", "Level")
        f.lblLW.Text = readNode(x, "lblLW", "Plumb")
        f.lblRW.Text = readNode(x, "lblRW", "Plumb")
        f.lblPlumbDistL.Text = readNode(x, "lblPlumbDistL", "0")
        f.lblPlumbDistR.Text = readNode(x, "lblPlumbDistR", "0")
        ' Set after cmbHandle, whose change handler fills them with the handle's standard sizes.
        f.txtPS.Text = readNode(x, "txtPS")
        f.txtPE.Text = readNode(x, "txtPE")
        f.txtTB.Text = readNode(x, "txtTB")
        f.txtPB.Text = readNode(x, "txtPB")
        f.cmbHole.Text = readNode(x, "cmbHole", "7/16")

        readPanels(x, "Left", LeftPanel)
        readPanels(x, "Right", RightPanel)

        Loading = False
        f.setPanels()
        f.Display()
    End Sub
    ''' <summary>
    ''' Loads file, checks its series, resets the modules and reads the options addCarHeader
    ''' wrote. Returns Nothing, with a message, for a file of another series; otherwise Loading is
    ''' left set for the caller to clear.
    ''' </summary>
    Public Function readCarHeader(ByVal file As String, ByVal series As String) As XmlNode
        Dim config As New XmlDocument
        config.XmlResolver = Nothing
        config.Load(file)
        Dim x As XmlNode = config

        Dim typeNode As String = readNode(x, "Configuration")
        If typeNode <> series Then
            MsgBox("Configuration: " & typeNode & vbCrLf & "Invalid Configuration Type for this form", vbInformation, "Configuration Load")
            Return Nothing
        End If

        Loading = True
        CarSeriesReset(series)
        modifiedDescription = readNode(x, "modifiedDescription")
        additionalNotes = readNode(x, "additionalNotes")
        CameraAngle = readNode(x, "CameraAngle", CameraAngle)
        UnitQty = readNode(x, "UnitQty", "1")
        optNORREVO = readNode(x, "optNORREVO", "False")
        optHDColor = readNode(x, "optHDColor")
        optGLColor = readNode(x, "optGLColor")
        optGlazedKD = readNode(x, "optGlazedKD", "Complete Unit")
        HeaderFab = CInt(readNode(x, "HeaderFab", "1"))
        ChannelFab = CInt(readNode(x, "ChannelFab", "0"))
        optHandlePosition = CInt(readNode(x, "optHandlePosition", "0"))
        optHandleEdge = readNode(x, "optHandleEdge", "3")
        optHandleBottom = readNode(x, "optHandleBottom", "36")
        optHandleHole = readNode(x, "optHandleHole", "7/16")
        curbLeveler = readNode(x, "curbLeveler", "False")
        curbLevelVal = readNode(x, "curbLevelVal", "0")
        Return x
    End Function
#End Region
End Module
Partial Module mCaribbeanGlassCalc
    ''' <summary>
    ''' Runs the side deducts for a Caribbean panel lite and fills the values every side lite
    ''' takes; the caller adds the notch and taper values after.
    ''' </summary>
    Private Sub SetLeftPanelCommon(pnl As Object, d As m3dPanel.PanelDims)
        Dim edge As mShowerUnit.edgeWork
        ApplyLeftDeducts(d, edge)
        SetSidePanel(pnl, d, edge, thisHingeLoc(d), gWidth, gHeight, glevel1)
    End Sub
    Private Sub SetRightPanelCommon(pnl As Object, d As m3dPanel.PanelDims)
        Dim edge As mShowerUnit.edgeWork
        ApplyRightDeducts(d, edge)
        SetSidePanel(pnl, d, edge, thisHingeLoc(d), gWidth, gHeight, glevel1)
    End Sub
End Module
Partial Public Module m3dPanel
    ''' <summary>
    ''' Puts the Caribbean hinges on the door in the 3-D unit, as the door lite cuts them: on the
    ''' hinge edge 8 from the top and 8 from the bottom, with Car3Hinges a third at half the
    ''' door height.
    ''' </summary>
    Public Sub setCaribbean_HingeDetail(ByRef ishower As tShower, ByRef door As PanelDims)
        If door Is Nothing Then Exit Sub
        Dim edge As mShowerUnit.PanelEdges = IIf(door.mHingeLocation = iLoc.iDoorRight, mShowerUnit.PanelEdges.RightEdge, mShowerUnit.PanelEdges.LeftEdge)
        Dim hinges As New List(Of mShowerUnit.HingeParam)
        hinges.Add(CarHinge(edge, mShowerUnit.PanelEdges.TopEdge, 8))
        If mCaribbean.Car3Hinges Then hinges.Add(CarHinge(edge, mShowerUnit.PanelEdges.BtmEdge, mShowerUnit.RoundUp16(door.pHeight / 2)))
        hinges.Add(CarHinge(edge, mShowerUnit.PanelEdges.BtmEdge, 8))
        door.mHinges = hinges.ToArray
        SetHingeBlocks(ishower, door)
    End Sub
    Private Function CarHinge(edge As mShowerUnit.PanelEdges, from As mShowerUnit.PanelEdges, offset As Single) As mShowerUnit.HingeParam
        Dim h As New mShowerUnit.HingeParam
        h.mHingeType = mShowerUnit.HingeTypes.Caribbean
        h.mHingeLocation = edge
        h.mOffsetFrom = from
        h.mHingeOffset = offset
        h.mFabDetail = mShowerUnit.cutoutDetails.CAR_MM
        Return h
    End Function
End Module
