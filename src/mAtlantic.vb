Public Module mAtlantic
    ' ------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Panel base per side; the values are the cmbBaseL/cmbBaseR indexes. A notched panel cannot
    ''' sit on a threshold, so the forms move it to WallCH.
    ''' </summary>
    Public Enum AtlBaseOpts
        Thold
        WallCH
        None
    End Enum
    ''' <summary>
    ''' Curb under the door; the values are the cmbCurb indexes. 0 is the full curb base (threshold
    ''' with weep holes), 1 the half moon door dam, 2 no threshold, 3 a door raised for a 1/4 lip.
    ''' </summary>
    Public Enum AtlCurbOpts
        Full = 0
        CurbBase = 0
        Dam = 1
        None = 2
        Lip = 3
    End Enum
    ''' <summary>
    ''' Door style; the values are the frmAtlantic cmbDoor indexes. CP doors take a C-pull.
    ''' </summary>
    Public Enum AtlDoorOpts
        Framed
        FramedCP
        SemiFL
        SemiFLCP
    End Enum
    ''' <summary>
    ''' Strike on the door's closing side. Zero is no strike, so a nonzero value tests True.
    ''' </summary>
    Public Enum AtlStrikeOpts
        NoStrike = 0
        None = 0
        Standard = 1
        PolyStrikeJamb = 2
        PolyStrikeHead = 3
    End Enum
    ''' <summary>
    ''' Top of the unit; the values are the cmbTop indexes.
    ''' </summary>
    Public Enum AtlTopOpts
        Header
        OpenTop
        ReversibleStandAlone
    End Enum
    ''' <summary>
    ''' Base chosen on frmAtlPanelOnlyBase for a panels-only unit.
    ''' </summary>
    Public Enum AtlPanelOnlyBaseOpts
        None
        Base
        Thold
    End Enum
    ''' <summary>
    ''' How the channel meets an angled wall: not angled, ripped at 45 or 22.5 degrees, or ripped
    ''' by the customer's measure.
    ''' </summary>
    Public Enum AtlAngleWallOpts
        noAngle
        rip45
        rip22
        custRip
    End Enum
    ' ------------------------------------------------------------------------------------------------
    Public AtlBaseOptL As AtlBaseOpts
    Public AtlBaseOptR As AtlBaseOpts
    Public AtlCurbOpt As AtlCurbOpts
    Public AtlDoorOpt As AtlDoorOpts
    Public AtlStrikeOpt As AtlStrikeOpts
    Public AtlTopOpt As AtlTopOpts
    Public AtlAngleWallL As AtlAngleWallOpts
    Public AtlAngleWallR As AtlAngleWallOpts
    ''' <summary>
    ''' Same-height neighbours are butt glazed, with no post between them.
    ''' </summary>
    Public AtlButtGlazed As Boolean
    ''' <summary>
    ''' Curb leveler: a beauty bar ripped from 0 to curbLevelVal (a fraction string, at least 5/16).
    ''' </summary>
    Public curbLeveler As Boolean = False
    Public curbLevelVal As String = "0"
    ''' <summary>
    ''' Set by the parts calculations when any part needs ripping; the rip flag of the order.
    ''' </summary>
    Public hasRip As Boolean = False
    ''' <summary>
    ''' Beauty bars (one or two) and their length, from frmAtlanticOptions.
    ''' </summary>
    Public BeautyBar As Boolean = False
    Public BeautyBar2 As Boolean = False
    Public BB_length As Single = 0
    ''' <summary>
    ''' Deduction of a trapped panel (no door), a fraction string from cmbTrappedDed.
    ''' </summary>
    Public trappedDed As String = "1 1/4"
    ' ------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' The door hinges on the side away from the handle: handle left gives iDoorRight, handle
    ''' right gives iDoorLeft.
    ''' </summary>
    Public Function AtlDoorHingeLoc() As m3dPanel.iLoc
        If mPacific.optHandleLocation = m3dPanel.iLoc.iLeft Then Return m3dPanel.iLoc.iDoorRight
        If mPacific.optHandleLocation = m3dPanel.iLoc.iRight Then Return m3dPanel.iLoc.iDoorLeft
        Return m3dPanel.iLoc.iTransom
    End Function
    ''' <summary>
    ''' Every Atlantic glass option is 1/4" glass; the panel beads are chosen from this value.
    ''' </summary>
    Public Function AtlGlassThickness() As Single
        Return 0.25
    End Function
    ''' <summary>
    ''' A reversible stand-alone door for the Villages: its jamb is cut to the door, not the
    ''' header and curb.
    ''' </summary>
    Public Function theVillStandAlone() As Boolean
        Return theVill AndAlso AtlTopOpt = AtlTopOpts.ReversibleStandAlone
    End Function
    ''' <summary>
    ''' Part suffix for the hardware color. Handles (towel bars) take ORB for Dark Anodized.
    ''' </summary>
    Public Function colorSuffixAtl(Optional Handle As Boolean = False) As String
        If optHDColor = "Silver" Then Return "S"
        If optHDColor = "Brushed Nickel" Then Return "BN"
        If optHDColor = "Dark Anodized" And Handle Then Return "ORB"
        If optHDColor = "Dark Anodized" Then Return "DA"
        If optHDColor = "PC Brushed Bronze" Then Return "BN"
        If optHDColor = "PC White" Then Return "S"
        If optHDColor = "PC Old World Copper" Then Return "S"
        If optHDColor = "PC Matte Black" Then Return "S"
        If optHDColor = "PC Satin Brass" Then Return "BN"
        Return ""
    End Function
    ''' <summary>
    ''' A Palm Hollow (The Villages) specified and contracted unit: asked when a configuration is
    ''' made for a customer that has such contracts, and kept with the configuration.
    ''' </summary>
    Public theVill As Boolean = False
    ''' <summary>
    ''' Width the door gives up to an angled-wall return beside it: 1 for each side whose first
    ''' panel is an angled-wall return laid out with the deduction (frmAtlAddPanel's ckDeduct).
    ''' </summary>
    Public Function AtlDoorAdjAngWall() As Single
        Dim adj As Single = 0
        For Each p As m3dPanel.PanelDims In {LeftPanel(0), RightPanel(0)}
            If p IsNot Nothing AndAlso p.pName = "Angled Wall - Return" AndAlso p.deductForAngledWall Then adj += 1
        Next
        Return adj
    End Function
    ''' <summary>
    ''' Returns the module and camera to a blank Atlantic state. Form controls are not touched here.
    ''' </summary>
    Public Sub AtlanticReset()
        Camera.X = 0
        Camera.Y = 0
        Camera.rx = 0
        Camera.ry = 0
        Camera.rz = 0
        Camera.Z = Camera.FOV * 9

        Shower = New tShower
        CameraAngle = "0,0,4500,0,0,0"
        branch = ""
        Product = "Atlantic"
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
        HeaderFab = hdrFab.Plus2Mitered
        ChannelFab = chanFab.ExactCut
        noDoor = False
        trapped = False
        threshold = False

        ' -1 matches no member and marks "nothing chosen", as in euroBypassReset.
        AtlDoorOpt = -1
        AtlCurbOpt = -1
        AtlStrikeOpt = -1
        AtlTopOpt = -1
        AtlBaseOptL = -1
        AtlBaseOptR = -1
        AtlAngleWallL = AtlAngleWallOpts.noAngle
        AtlAngleWallR = AtlAngleWallOpts.noAngle
        AtlButtGlazed = False
        curbLeveler = False
        curbLevelVal = "0"
        hasRip = False
        BeautyBar = False
        BeautyBar2 = False
        BB_length = 0
        trappedDed = "1 1/4"
        theVill = False
    End Sub
#Region "Contract layouts"
    ''' <summary>
    ''' The panels of one side from the door outward, each as a code: B buttress, N notched, L
    ''' level, then I inline or R return; e.g. "LI-BR" is a level inline then a buttress return.
    ''' </summary>
    Private Function sideLayout(ByVal panels() As m3dPanel.PanelDims) As String
        Dim codes As New List(Of String)
        For Each p In panels
            If p Is Nothing Then Continue For
            Dim c As String = "X"
            If m3dPanel.isLevelPanel(p.pType) Then c = "L"
            If m3dPanel.isNotchPanel(p.pType) Then c = "N"
            If m3dPanel.isButtressPanel(p.pType) Then c = "B"
            codes.Add(c & IIf(m3dPanel.isInline(p.pAngle), "I", "R"))
        Next
        Return String.Join("-", codes)
    End Function
    ''' <summary>
    ''' The door with panels on one side only, laid out as given; the other side is empty.
    ''' </summary>
    Private Function doorWithOneSide(ByVal layout As String) As Boolean
        If noDoor Then Return False
        Dim l As String = sideLayout(LeftPanel), r As String = sideLayout(RightPanel)
        Return (l = layout And r = "") Or (r = layout And l = "")
    End Function
    Private Function doorWithBothSides(ByVal layout As String) As Boolean
        If noDoor Then Return False
        Return sideLayout(LeftPanel) = layout And sideLayout(RightPanel) = layout
    End Function
    Public Function isStandAloneDoor() As Boolean
        Return doorWithOneSide("")
    End Function
    Public Function IsDoor_and_LevInline() As Boolean
        Return doorWithOneSide("LI")
    End Function
    Public Function isAtlanticDoor_NotchInline() As Boolean
        Return doorWithOneSide("NI")
    End Function
    Public Function isAtlanticDoor_LevInline_ButInline() As Boolean
        Return doorWithOneSide("LI-BI")
    End Function
    Public Function isAtlanticDoor_LevInline_ButReturn() As Boolean
        Return doorWithOneSide("LI-BR")
    End Function
    Public Function isAtlanticDoor_NotchInline_ButtReturn() As Boolean
        Return doorWithOneSide("NI-BR")
    End Function
    Public Function isAtlanticDoor_LevInline_ButInline_ButReturn() As Boolean
        Return doorWithOneSide("LI-BI-BR")
    End Function
    Public Function hasDoor_OneButInline_OneButReturn_SameSide() As Boolean
        Return doorWithOneSide("BI-BR")
    End Function
    Public Function isAtlanticLevInline_Door_LevInline() As Boolean
        Return doorWithBothSides("LI")
    End Function
    Public Function isAtlanticButInline_Door_ButInline() As Boolean
        Return doorWithBothSides("BI")
    End Function
    ''' <summary>
    ''' The opening at the top: the door opening plus the full top width (seats and rise outages
    ''' included) of the inline panels beside it, up to the first return on each side. Level
    ''' layouts use LevelOpening, which counts the panel widths alone.
    ''' </summary>
    Public Function TotalOpening() As Single
        Dim width As Single = DoorOpening()
        For Each side In {LeftPanel, RightPanel}
            For Each p In side
                If p Is Nothing Then Continue For
                If Not m3dPanel.isInline(p.pAngle) Then Exit For
                width += p.pWidth + dblVOutage(p.plumbR1) + p.pSeat1 + dblVOutage(p.plumbR2) + p.pSeat2
            Next
        Next
        Return width
    End Function
    ''' <summary>
    ''' The width of the first return panel (left side first), 0 when there is none.
    ''' </summary>
    Public Function ReturnOpening() As Single
        For Each side In {LeftPanel, RightPanel}
            For Each p In side
                If p IsNot Nothing AndAlso Not m3dPanel.isInline(p.pAngle) Then
                    Return p.pWidth + dblVOutage(p.plumbR1) + p.pSeat1 + dblVOutage(p.plumbR2) + p.pSeat2
                End If
            Next
        Next
        Return 0
    End Function
#End Region
#Region "Save File"
    Public Sub saveAtlantic()
        Dim fdlg As New SaveFileDialog
        If lastFolder = "" Then
            lastFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            fdlg.InitialDirectory = lastFolder
        End If
        fdlg.Filter = "XML Data|*.xml"
        fdlg.Title = "Save EDI File"
        fdlg.ShowDialog()
        If fdlg.FileName <> "" Then AtlanticConfigSave(fdlg.FileName)
    End Sub
    ''' <summary>
    ''' Writes the configuration under an AtlanticConfig root; the names are the keys
    ''' AtlanticConfigOpen reads, the side panels use the Euro Glide panel layout.
    ''' </summary>
    Public Sub AtlanticConfigSave(ByVal File As String)
        Dim xml As New Xml.XmlDocument
        xml.LoadXml("<AtlanticConfig/>")
        Dim root As Xml.XmlNode = xml.SelectSingleNode("//AtlanticConfig")
        Dim f As frmAtlantic = frmAtlantic

        addElement(xml, root, "Configuration", "Atlantic")
        addElement(xml, root, "Creator", MyUser(1))
        addElement(xml, root, "CreatedDate", Today.ToString("M/d/yy"))
        addElement(xml, root, "modifiedDescription", modifiedDescription)
        addElement(xml, root, "additionalNotes", additionalNotes)
        addElement(xml, root, "CameraAngle", getCameraAngle())
        addElement(xml, root, "txtMultiplier", f.txtMultiplier.Text)
        addElement(xml, root, "project", f.ckFabDoor.Checked)
        addElement(xml, root, "UnitQty", UnitQty)
        addElement(xml, root, "theVill", theVill)
        addElement(xml, root, "optNORREVO", optNORREVO)
        addElement(xml, root, "optGlazedKD", optGlazedKD)
        addElement(xml, root, "HeaderFab", CInt(HeaderFab))
        addElement(xml, root, "ChannelFab", CInt(ChannelFab))
        addElement(xml, root, "noDoor", noDoor)
        addElement(xml, root, "trapped", trapped)
        addElement(xml, root, "trappedDed", trappedDed)
        addElement(xml, root, "BeautyBar", BeautyBar)
        addElement(xml, root, "BeautyBar2", BeautyBar2)
        addElement(xml, root, "BB_length", BB_length)
        addElement(xml, root, "curbLeveler", curbLeveler)
        addElement(xml, root, "curbLevelVal", curbLevelVal)
        addElement(xml, root, "cmbColor", f.cmbColor.SelectedIndex)
        addElement(xml, root, "cmbGlass", f.cmbGlass.SelectedIndex)
        addElement(xml, root, "cmbDoor", f.cmbDoor.SelectedIndex)
        addElement(xml, root, "cmbDrStrike", f.cmbDrStrike.SelectedIndex)
        addElement(xml, root, "cmbTop", f.cmbTop.SelectedIndex)
        addElement(xml, root, "cmbCurb", f.cmbCurb.SelectedIndex)
        addElement(xml, root, "cmbBaseL", f.cmbBaseL.SelectedIndex)
        addElement(xml, root, "cmbBaseR", f.cmbBaseR.SelectedIndex)
        addElement(xml, root, "cmbAWL", f.cmbAWL.SelectedIndex)
        addElement(xml, root, "cmbAWR", f.cmbAWR.SelectedIndex)
        addElement(xml, root, "ckButtGlaze", f.ckButtGlaze.Checked)
        addElement(xml, root, "ckHandleLeft", f.ckHandleLeft.Checked)
        addElement(xml, root, "txtDW", f.txtDW.Text)
        addElement(xml, root, "txtDH", f.txtDH.Text)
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
        addElement(xml, root, "cmbHole", f.cmbHole.Text)

        mEuroGlide.addPanels(xml, root, "Left", LeftPanel)
        mEuroGlide.addPanels(xml, root, "Right", RightPanel)

        xml.Save(File)
    End Sub
#End Region
#Region "Open File"
    Public Sub openAtlantic()
        Dim fdlg As New OpenFileDialog
        If lastFolder = "" Then
            lastFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            fdlg.InitialDirectory = lastFolder
        End If
        fdlg.Filter = "XML Data|*.xml"
        fdlg.Title = "Open EDI File"
        fdlg.ShowDialog()
        If fdlg.FileName <> "" Then AtlanticConfigOpen(fdlg.FileName)
    End Sub
    ''' <summary>
    ''' Reads a file written by AtlanticConfigSave. A file of another series is refused and the
    ''' current configuration is kept. The combo indexes are the option values.
    ''' </summary>
    Public Sub AtlanticConfigOpen(ByVal file As String)
        Dim config As New Xml.XmlDocument
        config.XmlResolver = Nothing
        config.Load(file)
        Dim x As Xml.XmlNode = config
        Dim f As frmAtlantic = frmAtlantic

        Dim typeNode As String = readNode(x, "Configuration")
        If typeNode <> "Atlantic" Then MsgBox("Configuration: " & typeNode & vbCrLf & "Invalid Configuration Type for this form", vbInformation, "Configuration Load") : Exit Sub

        Loading = True
        AtlanticReset()

        modifiedDescription = readNode(x, "modifiedDescription")
        additionalNotes = readNode(x, "additionalNotes")
        CameraAngle = readNode(x, "CameraAngle", CameraAngle)
        f.txtMultiplier.Text = readNode(x, "txtMultiplier", "1")
        f.ckFabDoor.Checked = readNode(x, "project", "False")
        UnitQty = readNode(x, "UnitQty", "1")
        theVill = readNode(x, "theVill", "False")
        optNORREVO = readNode(x, "optNORREVO", "False")
        f.ckNORREVO.Checked = optNORREVO
        optGlazedKD = readNode(x, "optGlazedKD", "Complete Unit")
        HeaderFab = CInt(readNode(x, "HeaderFab", CInt(HeaderFab)))
        ChannelFab = CInt(readNode(x, "ChannelFab", CInt(ChannelFab)))
        noDoor = readNode(x, "noDoor", "False")
        trapped = readNode(x, "trapped", "False")
        trappedDed = readNode(x, "trappedDed", trappedDed)
        BeautyBar = readNode(x, "BeautyBar", "False")
        BeautyBar2 = readNode(x, "BeautyBar2", "False")
        BB_length = readNode(x, "BB_length", "0")
        curbLeveler = readNode(x, "curbLeveler", "False")
        curbLevelVal = readNode(x, "curbLevelVal", "0")

        Dim idx = Function(name As String, cmb As ComboBox) As Integer
                      Dim i As Integer = CInt(readNode(x, name, "-1"))
                      If i < cmb.Items.Count Then cmb.SelectedIndex = i
                      Return cmb.SelectedIndex
                  End Function
        idx("cmbColor", f.cmbColor)
        idx("cmbGlass", f.cmbGlass)
        optHDColor = f.cmbColor.SelectedItem
        optGLColor = f.cmbGlass.SelectedItem
        AtlDoorOpt = idx("cmbDoor", f.cmbDoor)
        AtlStrikeOpt = idx("cmbDrStrike", f.cmbDrStrike)
        AtlTopOpt = idx("cmbTop", f.cmbTop)
        AtlCurbOpt = idx("cmbCurb", f.cmbCurb)
        AtlBaseOptL = idx("cmbBaseL", f.cmbBaseL)
        AtlBaseOptR = idx("cmbBaseR", f.cmbBaseR)
        AtlAngleWallL = Math.Max(0, idx("cmbAWL", f.cmbAWL))
        AtlAngleWallR = Math.Max(0, idx("cmbAWR", f.cmbAWR))
        AtlButtGlazed = readNode(x, "ckButtGlaze", "False")
        f.ckButtGlaze.Checked = AtlButtGlazed
        f.ckHandleLeft.Checked = readNode(x, "ckHandleLeft", "False")
        f.txtDW.Text = readNode(x, "txtDW")
        f.txtDH.Text = readNode(x, "txtDH")
        f.txtTotal.Text = readNode(x, "txtTotal")
        f.lblLev.Text = readNode(x, "lblLev", "Level")
        f.lblLW.Text = readNode(x, "lblLW", "Plumb")
        f.lblRW.Text = readNode(x, "lblRW", "Plumb")
        f.lblPlumbDistL.Text = readNode(x, "lblPlumbDistL", "0")
        f.lblPlumbDistR.Text = readNode(x, "lblPlumbDistR", "0")
        ' The handle sizes are set after the handle, whose change handler fills in its standard sizes.
        idx("cmbHandle", f.cmbHandle)
        f.txtPS.Text = readNode(x, "txtPS")
        f.txtPE.Text = readNode(x, "txtPE")
        f.txtTB.Text = readNode(x, "txtTB")
        f.txtPB.Text = readNode(x, "txtPB")
        f.cmbHole.Text = readNode(x, "cmbHole", "7/16")

        mEuroGlide.readPanels(x, "Left", LeftPanel)
        mEuroGlide.readPanels(x, "Right", RightPanel)

        Loading = False
        f.setPanels()
        f.Set_3D(CameraAngle)
        f.Display()
    End Sub
#End Region
End Module
