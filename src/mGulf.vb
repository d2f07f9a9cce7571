Public Module mGulf
    ''' <summary>
    ''' Handle choices shared by the Gulf, Euro Bypass and Euro Glide configurators. The values
    ''' are the cmbBarL/cmbBarR indexes, so the combo lists must stay in this order; -1 is "nothing
    ''' chosen".
    ''' </summary>
    Public Enum BP_Tbar
        TB18wKN
        TB24wKN
        TB18
        TB24
        KN_SM
        KN_BTB
        custTbar
        custKnob
        custPull
        Puck_2
        Cpull_8
        Ladder_8
        Traditional_8
        Square_8
        Mitered_8
        Arched_8
        Cpull_6
        Ladder_6
        Traditional_6
        Square_6
        Mitered_6
        Arched_6
        None
    End Enum
    ''' <summary>
    ''' Door style; the values are the frmGulf cmbDoor indexes. Framed doors take 3/16 glass and no
    ''' pull, the semi-frameless doors 1/4 or 3/8 glass.
    ''' </summary>
    Public Enum GulDoorOpts
        Framed
        SemiFL14
        SemiFL38
    End Enum
    Public GulDoorOpt As GulDoorOpts
    ''' <summary>
    ''' cmbColor and cmbGlass indexes of frmGulf.
    ''' </summary>
    Public GulColorOpt As Integer
    Public GulGlassOpt As Integer
    ''' <summary>
    ''' Handle of the left and right bypass door; -1 is nothing chosen.
    ''' </summary>
    Public GulTBL As BP_Tbar = -1
    Public GulTBR As BP_Tbar = -1
    ''' <summary>
    ''' Build option from frmGulfOptions.cmbOptionKD, kept as its text.
    ''' </summary>
    Public gulGlazedKD As String = "Complete Unit"
    ''' <summary>
    ''' Same-height neighbours are butt glazed, with no post between them.
    ''' </summary>
    Public GulButtGlazed As Boolean
    ' ------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Door glass: 3/16 framed, 1/4 or 3/8 semi-frameless.
    ''' </summary>
    Public Function GulGlassThickness() As Single
        If GulDoorOpt = GulDoorOpts.SemiFL14 Then Return 0.25
        If GulDoorOpt = GulDoorOpts.SemiFL38 Then Return 0.375
        Return 0.1875
    End Function
    ''' <summary>
    ''' Side panel glass: 3/16 with a framed door, else 1/4 (the V panel beads come in these two).
    ''' </summary>
    Public Function GulPanelGlassThickness() As Single
        If GulDoorOpt = GulDoorOpts.Framed Then Return 0.1875
        Return 0.25
    End Function
    ''' <summary>
    ''' True for the pulls whose Gulf part is back-to-back (BTB knob, puck, every 6 and 8 pull).
    ''' </summary>
    Public Function Gulf_TB_BTB(ByVal opt As BP_Tbar) As Boolean
        Select Case opt
            Case BP_Tbar.KN_BTB, BP_Tbar.Puck_2,
                 BP_Tbar.Cpull_8, BP_Tbar.Ladder_8, BP_Tbar.Traditional_8, BP_Tbar.Square_8, BP_Tbar.Mitered_8, BP_Tbar.Arched_8,
                 BP_Tbar.Cpull_6, BP_Tbar.Ladder_6, BP_Tbar.Traditional_6, BP_Tbar.Square_6, BP_Tbar.Mitered_6, BP_Tbar.Arched_6
                Return True
        End Select
        Return False
    End Function
    ''' <summary>
    ''' The bypass doors alone, with no side panel.
    ''' </summary>
    Public Function isStandAloneBypass() As Boolean
        For i As Integer = 0 To UBound(LeftPanel)
            If LeftPanel(i) IsNot Nothing Then Return False
        Next
        For i As Integer = 0 To UBound(RightPanel)
            If RightPanel(i) IsNot Nothing Then Return False
        Next
        Return True
    End Function
    ''' <summary>
    ''' Returns the module and camera to a blank Gulf state. Form controls are not touched here.
    ''' </summary>
    Public Sub GulfReset()
        Camera.X = 0
        Camera.Y = 0
        Camera.rx = 0
        Camera.ry = 0
        Camera.rz = 0
        Camera.Z = Camera.FOV * 9

        Shower = New tShower
        CameraAngle = "0,0,4500,0,0,0"
        branch = ""
        Product = "Gulf"
        UnitQty = 1

        DoorPanel = Nothing
        ReDim BP_Panel(2)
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

        ' -1 matches no member and marks "nothing chosen", as in euroBypassReset.
        GulColorOpt = -1
        GulGlassOpt = -1
        GulDoorOpt = -1
        GulTBL = -1
        GulTBR = -1
        gulGlazedKD = "Complete Unit"
        GulButtGlazed = False
        theVill = False
        threshold = False
    End Sub
#Region "Save File"
    Public Sub saveGulf()
        Dim fdlg As New SaveFileDialog
        If lastFolder = "" Then
            lastFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            fdlg.InitialDirectory = lastFolder
        End If
        fdlg.Filter = "XML Data|*.xml"
        fdlg.Title = "Save EDI File"
        fdlg.ShowDialog()
        If fdlg.FileName <> "" Then GulfConfigSave(fdlg.FileName)
    End Sub
    ''' <summary>
    ''' Writes the configuration under a GulfConfig root; the names are the keys GulfConfigOpen
    ''' reads, the side panels use the Euro Glide panel layout.
    ''' </summary>
    Public Sub GulfConfigSave(ByVal File As String)
        Dim xml As New Xml.XmlDocument
        xml.LoadXml("<GulfConfig/>")
        Dim root As Xml.XmlNode = xml.SelectSingleNode("//GulfConfig")
        Dim f As frmGulf = frmGulf

        addElement(xml, root, "Configuration", "Gulf")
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
        addElement(xml, root, "GulColorOpt", GulColorOpt)
        addElement(xml, root, "GulGlassOpt", GulGlassOpt)
        addElement(xml, root, "GulDoorOpt", CInt(GulDoorOpt))
        addElement(xml, root, "gulGlazedKD", gulGlazedKD)
        addElement(xml, root, "HeaderFab", CInt(HeaderFab))
        addElement(xml, root, "GulButtGlazed", GulButtGlazed)
        addElement(xml, root, "ckHandleLeft", f.ckHandleLeft.Checked)
        addElement(xml, root, "txtDW", f.txtDW.Text)
        addElement(xml, root, "txtDH", f.txtDH.Text)
        addElement(xml, root, "txtTotal", f.txtTotal.Text)
        addElement(xml, root, "lblLev", f.lblLev.Text)
        addElement(xml, root, "lblLW", f.lblLW.Text)
        addElement(xml, root, "lblRW", f.lblRW.Text)
        addElement(xml, root, "lblPlumbDistL", f.lblPlumbDistL.Text)
        addElement(xml, root, "lblPlumbDistR", f.lblPlumbDistR.Text)
        addElement(xml, root, "GulTBL", CInt(GulTBL))
        addElement(xml, root, "txtPSL", f.txtPSL.Text)
        addElement(xml, root, "txtPEL", f.txtPEL.Text)
        addElement(xml, root, "txtTBL", f.txtTBL.Text)
        addElement(xml, root, "cmbHoleL", f.cmbHoleL.Text)
        addElement(xml, root, "GulTBR", CInt(GulTBR))
        addElement(xml, root, "txtPSR", f.txtPSR.Text)
        addElement(xml, root, "txtPER", f.txtPER.Text)
        addElement(xml, root, "txtTBR", f.txtTBR.Text)
        addElement(xml, root, "cmbHoleR", f.cmbHoleR.Text)
        addElement(xml, root, "txtPB", f.txtPB.Text)

        mEuroGlide.addPanels(xml, root, "Left", LeftPanel)
        mEuroGlide.addPanels(xml, root, "Right", RightPanel)

        xml.Save(File)
    End Sub
#End Region
#Region "Open File"
    Public Sub openGulf()
        Dim fdlg As New OpenFileDialog
        If lastFolder = "" Then
            lastFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            fdlg.InitialDirectory = lastFolder
        End If
        fdlg.Filter = "XML Data|*.xml"
        fdlg.Title = "Open EDI File"
        fdlg.ShowDialog()
        If fdlg.FileName <> "" Then GulfConfigOpen(fdlg.FileName)
    End Sub
    ''' <summary>
    ''' Reads a file written by GulfConfigSave. A file of another series is refused and the current
    ''' configuration is kept.
    ''' </summary>
    Public Sub GulfConfigOpen(ByVal file As String)
        Dim config As New Xml.XmlDocument
        config.XmlResolver = Nothing
        config.Load(file)
        Dim x As Xml.XmlNode = config
        Dim f As frmGulf = frmGulf

        Dim typeNode As String = readNode(x, "Configuration")
        If typeNode <> "Gulf" Then MsgBox("Configuration: " & typeNode & vbCrLf & "Invalid Configuration Type for this form", vbInformation, "Configuration Load") : Exit Sub

        Loading = True
        GulfReset()

        modifiedDescription = readNode(x, "modifiedDescription")
        additionalNotes = readNode(x, "additionalNotes")
        CameraAngle = readNode(x, "CameraAngle", CameraAngle)
        f.txtMultiplier.Text = readNode(x, "txtMultiplier", "1")
        f.ckFabDoor.Checked = readNode(x, "project", "False")
        UnitQty = readNode(x, "UnitQty", "1")
        theVill = readNode(x, "theVill", "False")
        optNORREVO = readNode(x, "optNORREVO", "False")
        f.ckNORREVO.Checked = optNORREVO

        ' Combo indexes are the option values, so the lists must keep their order.
        GulColorOpt = CInt(readNode(x, "GulColorOpt", "-1"))
        If GulColorOpt < f.cmbColor.Items.Count Then f.cmbColor.SelectedIndex = GulColorOpt
        GulGlassOpt = CInt(readNode(x, "GulGlassOpt", "-1"))
        If GulGlassOpt < f.cmbGlass.Items.Count Then f.cmbGlass.SelectedIndex = GulGlassOpt
        GulDoorOpt = CInt(readNode(x, "GulDoorOpt", "-1"))
        f.cmbDoor.SelectedIndex = GulDoorOpt
        optHDColor = f.cmbColor.SelectedItem
        optGLColor = f.cmbGlass.SelectedItem
        gulGlazedKD = readNode(x, "gulGlazedKD", "Complete Unit")
        HeaderFab = CInt(readNode(x, "HeaderFab", CInt(HeaderFab)))
        GulButtGlazed = readNode(x, "GulButtGlazed", "False")
        f.ckButtGlaze.Checked = GulButtGlazed
        f.ckHandleLeft.Checked = readNode(x, "ckHandleLeft", "False")
        f.txtDW.Text = readNode(x, "txtDW")
        f.txtDH.Text = readNode(x, "txtDH")
        f.txtTotal.Text = readNode(x, "txtTotal")
        f.lblLev.Text = readNode(x, "lblLev", "Level")
        f.lblLW.Text = readNode(x, "lblLW", "Plumb")
        f.lblRW.Text = readNode(x, "lblRW", "Plumb")
        f.lblPlumbDistL.Text = readNode(x, "lblPlumbDistL", "0")
        f.lblPlumbDistR.Text = readNode(x, "lblPlumbDistR", "0")
        ' The bar sizes are set after each bar, whose change handler fills in its standard sizes.
        GulTBL = CInt(readNode(x, "GulTBL", "-1"))
        f.cmbBarL.SelectedIndex = GulTBL
        f.txtPSL.Text = readNode(x, "txtPSL")
        f.txtPEL.Text = readNode(x, "txtPEL")
        f.txtTBL.Text = readNode(x, "txtTBL")
        f.cmbHoleL.Text = readNode(x, "cmbHoleL", "7/16")
        GulTBR = CInt(readNode(x, "GulTBR", "-1"))
        f.cmbBarR.SelectedIndex = GulTBR
        f.txtPSR.Text = readNode(x, "txtPSR")
        f.txtPER.Text = readNode(x, "txtPER")
        f.txtTBR.Text = readNode(x, "txtTBR")
        f.cmbHoleR.Text = readNode(x, "cmbHoleR", "7/16")
        f.txtPB.Text = readNode(x, "txtPB")

        mEuroGlide.readPanels(x, "Left", LeftPanel)
        mEuroGlide.readPanels(x, "Right", RightPanel)

        Loading = False
        f.setPanels()
        f.Set_3D(CameraAngle)
        f.Display()
    End Sub
#End Region
End Module
