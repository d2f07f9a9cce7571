''' <summary>
''' Holds the setup and file persistence for a Euro bypass shower door: option enums, module-level
''' selections, hardware description text, and XML save and load. euroBypassReset puts the shared
''' globals (camera, shower, BOM, options) back to a blank unit, using -1 to mean no selection.
''' EuroBypassConfigSave writes one child element per setting under an EuroConfig root, taking
''' values from this module's fields and from frmEuroBypass controls. EuroBypassConfigOpen checks
''' that the file's Configuration is EuroBypass, resets, then fills fields and controls under the
''' same element names with Loading set True, and finally calls setPanels, Set_3D and Display. The
''' translate functions map the module's enums onto the shared pHdColor and pGlColor enums.
''' </summary>
Module mEuroBypass
    ' ------------------------------------------------------------------------------------------------
    Public Enum euroBColorOpts
        ''' <summary>
        ''' On load, the saved integer value is assigned straight to cmbColor.SelectedIndex, so a
        ''' member's position here decides which combo entry a saved file selects.
        ''' </summary>
        SLV
        BN
        ORB
        MB
        BB
        SB
    End Enum
    Public Enum euroBGlassOpts
        ''' <summary>
        ''' On load, the saved integer value becomes cmbGlass.SelectedIndex, so member order has to
        ''' match the order of the glass combo's items.
        ''' </summary>
        Clear
        LowIron
        Rain
        SatinEtched
        Clear_SG
        LowIron_SG
        Bronze
        Grey
        GlueChip
        Droplets
        SatinEtched_LowIron
    End Enum
    Public Enum euroBPOpts
        ''' <summary>
        ''' Used as cmbDoor.SelectedIndex on load; Duet gets the two-entry chrome colour list, and
        ''' Duet14 is not applied to the combo at all.
        ''' </summary>
        Duet
        Duo
        Duet14
    End Enum
    ' ------------------------------------------------------------------------------------------------
    Public euroBGlazedKD As String = "Complete Unit"
    ''' <summary>
    ''' Reset sets this and the next two fields to -1, a value outside every member, to mark that
    ''' nothing is chosen yet.
    ''' </summary>
    Public euroBPOpt As euroBPOpts
    Public euroBGlassOpt As euroBGlassOpts
    Public euroBColorOpt As euroBColorOpts
    ''' <summary>
    ''' Left and right handle hardware; -1 after reset, which euroBtb_toString turns into an empty
    ''' string and Euro_TB_BTB into False.
    ''' </summary>
    Public euroBTBL As BP_Tbar
    Public euroBTBR As BP_Tbar
    Public euroDuoSweep As Boolean
    ' ---------------------------------------------------------------------------------------------------------------------------------------
    Public Function euroBtb_toString(ByVal opt As BP_Tbar) As String
        Select Case opt
            Case BP_Tbar.TB18wKN
                Return "18 TB with SM Knob"
            Case BP_Tbar.TB24wKN
                Return "24 TB with SM Knob"
            Case BP_Tbar.KN_SM
                Return "SM Knob"
            Case BP_Tbar.KN_BTB
                Return "BTB Knob"
            Case BP_Tbar.custTbar
                Return "Customer Supplied TB"
            Case BP_Tbar.custKnob
                Return "Customer Supplied Knob"
            Case BP_Tbar.custPull
                Return "Customer Supplied Pull"

            Case BP_Tbar.Puck_2
                Return "2"" Puck Syle Pull"
            Case BP_Tbar.Cpull_8
                Return "8"" C-pull"
            Case BP_Tbar.Ladder_8
                Return "8"" ladder pull"
            Case BP_Tbar.Traditional_8
                Return "8"" Traditional pull"
            Case BP_Tbar.Square_8
                Return "8"" Square pull"
            Case BP_Tbar.Mitered_8
                Return "8"" Mitered pull"
            Case BP_Tbar.Arched_8
                Return "8"" Arched pull"
            Case BP_Tbar.Cpull_6
                Return "6"" C-pull"
            Case BP_Tbar.Ladder_6
                Return "6"" Ladder pull"
            Case BP_Tbar.Traditional_6
                Return "6"" Traditional pull"
            Case BP_Tbar.Square_6
                Return "6"" Square pull"
            Case BP_Tbar.Mitered_6
                Return "6"" Mitered pull"
            Case BP_Tbar.Arched_6
                Return "6"" Archerd pull"

            Case Else
                Return ""
        End Select
    End Function ' btb_toString
    ''' <summary>
    ''' True only for the BTB knob and the twelve 6" and 8" pulls; SM knob choices, T-bars with SM
    ''' knob, customer-supplied items, Puck_2 and unset (-1) all give False.
    ''' </summary>
    Public Function Euro_TB_BTB(ByVal opt As BP_Tbar) As Boolean
        Select Case opt
            Case BP_Tbar.KN_BTB
                Return True
            Case BP_Tbar.Cpull_8
                Return True
            Case BP_Tbar.Ladder_8
                Return True
            Case BP_Tbar.Traditional_8
                Return True
            Case BP_Tbar.Square_8
                Return True
            Case BP_Tbar.Mitered_8
                Return True
            Case BP_Tbar.Arched_8
                Return True
            Case BP_Tbar.Cpull_6
                Return True
            Case BP_Tbar.Ladder_6
                Return True
            Case BP_Tbar.Traditional_6
                Return True
            Case BP_Tbar.Square_6
                Return True
            Case BP_Tbar.Mitered_6
                Return True
            Case BP_Tbar.Arched_6
                Return True

            Case Else
                Return False
        End Select
    End Function ' Euro_TB_BTB
    ''' <summary>
    ''' Puts the shared globals back to a blank Euro Bypass unit; EuroBypassConfigOpen calls it
    ''' before reading, so any setting the file lacks keeps these values unless a readNode default
    ''' replaces it.
    ''' </summary>
    Public Sub euroBypassReset()
        Camera.X = 0
        Camera.Y = 0
        Camera.rx = 0
        Camera.ry = 0
        Camera.rz = 0
        ' Distance scales with field of view, e.g. an FOV of 500 gives Z = 4500.
        Camera.Z = Camera.FOV * 9

        Shower = New tShower
        ' Six comma-separated numbers; EuroBypassConfigOpen falls back to this string when a file
        ' has no CameraAngle element and then hands the result to Set_3D.
        CameraAngle = "0,0,4500,0,0,0"

        branch = ""

        Product = "Euro Bypass"
        UnitQty = 1

        ' ReDim without Preserve throws away earlier panels and leaves indexes 0 to 2, three empty
        ' slots.
        ReDim mPacific.BP_Panel(2) 'dimension 3D Panel Array
        unitBOM = Nothing
        hasMissingPart = False
        modifiedDescription = ""
        additionalNotes = ""
        optHDColor = ""
        optGLColor = ""
        optNORREVO = False
        ' None of the enums has a member at -1, so the translate functions and lookups below fall
        ' through to their default branch for these fields.
        euroBColorOpt = -1
        euroBGlassOpt = -1
        euroBPOpt = -1
        euroBTBL = -1
        euroBTBR = -1

        euroBGlazedKD = "Complete Unit"
        threshold = False

    End Sub ' euroBypassReset
    ''' <summary>
    ''' Asks for a target file and saves to it. InitialDirectory is set only when lastFolder is
    ''' empty, which also fills lastFolder with the Documents path. The dialog result is not
    ''' checked: a cancelled dialog leaves FileName empty, and that alone skips the save.
    ''' </summary>
    Public Sub saveEuroBypass()
        Dim theFile As String = ""
        Dim fdlg As SaveFileDialog = New SaveFileDialog

        If lastFolder = "" Then
            lastFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            fdlg.InitialDirectory = lastFolder
        End If
        fdlg.Filter = "XML Data|*.xml"
        fdlg.Title = "Save EDI File"
        fdlg.ShowDialog()
        theFile = fdlg.FileName

        If theFile <> "" Then
            EuroBypassConfigSave(theFile)
            fdlg.RestoreDirectory = False
        End If
    End Sub ' saveEuroBypass
    ''' <summary>
    ''' Keeps a copy of the most recently saved configuration; each save replaces its whole content.
    ''' </summary>
    Private myConfig As New Xml.XmlDocument
    Private myDefault As New Xml.XmlDocument
    ''' <summary>
    ''' Every step selects the root again with "//EuroConfig", so all settings end up as flat
    ''' sibling elements. Values are mixed Objects (strings, Booleans, enums, integers) with no
    ''' attributes. Element names must match the names EuroBypassConfigOpen reads, or those settings
    ''' fall back to defaults on load.
    ''' </summary>
    Public Sub EuroBypassConfigSave(ByVal File As String)
        Dim theXML As New Xml.XmlDocument, theNode As Xml.XmlNode
        Dim eleName As String, eleVal As Object, eleAttr As String

        theXML.LoadXml("<EuroConfig/>")

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "Configuration" : eleVal = "EuroBypass" : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        ' Creator and CreatedDate are written for reference only; EuroBypassConfigOpen does not
        ' read them back.
        eleName = "Creator" : eleVal = MyUser(1) : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        ' Month and day have no leading zeros and the year has two digits; in .NET custom formats
        ' the "/" becomes the current culture's date separator.
        eleName = "CreatedDate" : eleVal = Today.ToString("M/d/yy") : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "modifiedDescription" : eleVal = modifiedDescription : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "additionalNotes" : eleVal = additionalNotes : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        ' Captures the current view so that opening the file restores it through CameraAngle and
        ' Set_3D.
        eleName = "CameraAngle" : eleVal = getCameraAngle() : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "txtMultiplier" : eleVal = frmEuroBypass.txtMultiplier.Text : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        ' The element name differs from the control name; loading reads "project" back into
        ' ckFabDoor.
        eleName = "project" : eleVal = frmEuroBypass.ckFabDoor.Checked : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "UnitQty" : eleVal = UnitQty : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "optNORREVO" : eleVal = optNORREVO : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "euroBColorOpt" : eleVal = euroBColorOpt : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "euroBGlassOpt" : eleVal = euroBGlassOpt : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "euroBPOpt" : eleVal = euroBPOpt : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "ckSweep" : eleVal = frmEuroBypass.ckSweep.Checked : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "ckBulb" : eleVal = frmEuroBypass.ckBulb.Checked : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "txtDW" : eleVal = frmEuroBypass.txtDW.Text : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "txtTotal" : eleVal = frmEuroBypass.txtTotal.Text : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "lblLev" : eleVal = frmEuroBypass.lblLev.Text : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "txtDH" : eleVal = frmEuroBypass.txtDH.Text : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "ckHandleLeft" : eleVal = frmEuroBypass.ckHandleLeft.Checked : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        ' SelectedItem is saved rather than Text, and loading assigns SelectedItem again, so only
        ' values present in the combo's list come back as a selection.
        eleName = "cmbBarL" : eleVal = frmEuroBypass.cmbBarL.SelectedItem : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "txtPSL" : eleVal = frmEuroBypass.txtPSL.Text : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "txtPEL" : eleVal = frmEuroBypass.txtPEL.Text : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "txtTBL" : eleVal = frmEuroBypass.txtTBL.Text : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        ' Text is saved here rather than SelectedItem, so a typed hole size that is not in the
        ' list is kept as well.
        eleName = "cmbHoleL" : eleVal = frmEuroBypass.cmbHoleL.Text : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "cmbBarR" : eleVal = frmEuroBypass.cmbBarR.SelectedItem : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "txtPSR" : eleVal = frmEuroBypass.txtPSR.Text : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "txtPER" : eleVal = frmEuroBypass.txtPER.Text : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "txtTBR" : eleVal = frmEuroBypass.txtTBR.Text : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "cmbHoleR" : eleVal = frmEuroBypass.cmbHoleR.Text : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "txtPB" : eleVal = frmEuroBypass.txtPB.Text : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "lblRW" : eleVal = frmEuroBypass.lblRW.Text : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "lblLW" : eleVal = frmEuroBypass.lblLW.Text : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        theNode = theXML.SelectSingleNode("//EuroConfig")
        eleName = "euroBGlazedKD" : eleVal = euroBGlazedKD : eleAttr = ""
        addElement(theXML, theNode, eleName, eleVal, eleAttr)

        ' Copies the finished document into myConfig through its XML text before writing; Save
        ' overwrites an existing file at that path.
        myConfig.LoadXml(theXML.OuterXml)
        myConfig.Save(File)

    End Sub  ' EuroBypassConfigSave
    ''' <summary>
    ''' Same dialog handling as saveEuroBypass; an empty FileName after the dialog skips the load.
    ''' </summary>
    Public Sub openEuroBypass()
        Dim theFile As String = ""
        Dim fdlg As OpenFileDialog = New OpenFileDialog

        If lastFolder = "" Then
            lastFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            fdlg.InitialDirectory = lastFolder
        End If
        fdlg.Filter = "XML Data|*.xml"
        fdlg.Title = "Open EDI File"
        fdlg.ShowDialog()
        theFile = fdlg.FileName

        If theFile <> "" Then
            EuroBypassConfigOpen(theFile)
            fdlg.RestoreDirectory = False
        End If
    End Sub ' openEuroBypass
    ''' <summary>
    ''' Loads a saved Euro Bypass file into module state and onto frmEuroBypass. Controls are filled
    ''' in a set order: door type before the colour list, the colour list before the colour index,
    ''' and per-side hole sizes before the shared cmbHole override. Missing elements take the
    ''' defaults passed to readNode.
    ''' </summary>
    Public Sub EuroBypassConfigOpen(ByVal file As String)
        ' XML nodes
        Dim EdiXML As New Xml.XmlDocument, theNode As Xml.XmlNode, eleName As String, typeNode As String
        ' With no resolver, external DTDs and entities named in the file are not fetched while
        ' loading.
        EdiXML.XmlResolver = Nothing
        EdiXML.Load(file)                   ' Load selected file
        theNode = EdiXML                          ' all subsequent reads are from document root

        eleName = "Configuration"           ' confirm this file is an EDI configuration file
        typeNode = readNode(theNode, eleName)
        ' The check runs before the reset, so a rejected file leaves the current configuration
        ' untouched.
        If typeNode <> "EuroBypass" Then MsgBox("Configuration: " & typeNode & vbCrLf & "Invalid Configuration Type for this form", vbInformation, "Configuration Load") : Exit Sub

        ' Loading stays True while controls are filled and is cleared just before setPanels,
        ' Set_3D and Display run.
        Loading = True
        euroBypassReset() ' clear existing config

        ' read general information
        eleName = "modifiedDescription" : modifiedDescription = readNode(theNode, eleName)
        eleName = "additionalNotes" : additionalNotes = readNode(theNode, eleName)
        ' The default is the CameraAngle value euroBypassReset just set, so a file without this
        ' element opens at the reset view.
        eleName = "CameraAngle" : CameraAngle = readNode(theNode, eleName, CameraAngle)

        frmEuroBypass.txtMultiplier.Text = readNode(theNode, "txtMultiplier", "1")
        ' The string defaults "True" and "False" are converted implicitly to Boolean when assigned
        ' to Checked.
        frmEuroBypass.ckFabDoor.Checked = readNode(theNode, "project", "False")
        UnitQty = readNode(theNode, "UnitQty", "1")
        optNORREVO = readNode(theNode, "optNORREVO", "False")
        ' The check box mirrors optNORREVO. Saving writes optNORREVO, not the check box.
        frmEuroBypass.ckNORREVO.Checked = optNORREVO
        ' The default -1 puts cmbDoor in its no-selection state. For Duet14 the combo assignment
        ' is skipped, so cmbDoor keeps whatever it showed before.
        euroBPOpt = readNode(theNode, "euroBPOpt", (-1))
        If euroBPOpt = euroBPOpts.Duet14 Then
            MsgBox("1/4 Duet Slider option discontinued")
        Else
            frmEuroBypass.cmbDoor.SelectedIndex = euroBPOpt
        End If
        ' The list is rebuilt before SelectedIndex is set, so the saved index refers to the new
        ' entries. Duet gets two items; Duo, Duet14 and -1 all get four.
        frmEuroBypass.cmbColor.Items.Clear()
        If euroBPOpt = euroBPOpts.Duet Then
            frmEuroBypass.cmbColor.Items.Add("Polished Chrome")
            frmEuroBypass.cmbColor.Items.Add("Brushed Chrome")
        Else
            frmEuroBypass.cmbColor.Items.Add("Polished Stainless")
            frmEuroBypass.cmbColor.Items.Add("Brushed Stainless")
            frmEuroBypass.cmbColor.Items.Add("Oil-Rubbed Bronze")
            frmEuroBypass.cmbColor.Items.Add("Matte Black")
        End If
        ' A missing element gives index 0, the first colour in the list just built.
        euroBColorOpt = readNode(theNode, "euroBColorOpt", 0)
        frmEuroBypass.cmbColor.SelectedIndex = euroBColorOpt

        euroBGlassOpt = readNode(theNode, "euroBGlassOpt", 0)
        frmEuroBypass.cmbGlass.SelectedIndex = euroBGlassOpt
        ' Sweep defaults to checked when the element is missing, unlike the bulb seal below.
        frmEuroBypass.ckSweep.Checked = readNode(theNode, "ckSweep", "True")

        frmEuroBypass.ckBulb.Checked = readNode(theNode, "ckBulb", "False")

        frmEuroBypass.txtDW.Text = readNode(theNode, "txtDW")

        frmEuroBypass.txtTotal.Text = readNode(theNode, "txtTotal")

        frmEuroBypass.lblLev.Text = readNode(theNode, "lblLev", "Level")

        frmEuroBypass.txtDH.Text = readNode(theNode, "txtDH")

        frmEuroBypass.cmbBarL.SelectedItem = readNode(theNode, "cmbBarL")

        frmEuroBypass.txtPSL.Text = readNode(theNode, "txtPSL")

        frmEuroBypass.txtPEL.Text = readNode(theNode, "txtPEL")

        frmEuroBypass.txtTBL.Text = readNode(theNode, "txtTBL")

        ' Both hole combos default to "7/16" when their element is missing.
        frmEuroBypass.cmbHoleL.Text = readNode(theNode, "cmbHoleL", "7/16")


        frmEuroBypass.cmbBarR.SelectedItem = readNode(theNode, "cmbBarR")
        frmEuroBypass.txtPSR.Text = readNode(theNode, "txtPSR")
        frmEuroBypass.txtPER.Text = readNode(theNode, "txtPER")
        frmEuroBypass.txtTBR.Text = readNode(theNode, "txtTBR")
        frmEuroBypass.cmbHoleR.Text = readNode(theNode, "cmbHoleR", "7/16")
        frmEuroBypass.txtPB.Text = readNode(theNode, "txtPB", "")

        ' If a file has a non-empty cmbHole element, it replaces both per-side hole sizes read
        ' above, so this block must stay after them.
        eleName = "cmbHole"
        If readNode(theNode, eleName) <> "" Then
            frmEuroBypass.cmbHoleL.Text = readNode(theNode, eleName)
            frmEuroBypass.cmbHoleR.Text = readNode(theNode, eleName)
        End If

        ' Handle side defaults to unchecked.
        frmEuroBypass.ckHandleLeft.Checked = readNode(theNode, "ckHandleLeft", "False")

        frmEuroBypass.lblLW.Text = readNode(theNode, "lblLW")
        frmEuroBypass.lblRW.Text = readNode(theNode, "lblRW")

        ' Read after Loading-dependent controls are filled; the default matches euroBypassReset.
        euroBGlazedKD = readNode(theNode, "euroBGlazedKD", "Complete Unit")
        Loading = False
        ' Runs after Loading is cleared, so panels, 3D view and display are rebuilt from the fully
        ' loaded state.
        frmEuroBypass.setPanels()
        frmEuroBypass.Set_3D(CameraAngle)
        frmEuroBypass.Display()

    End Sub ' EuroBypassConfigOpen
    '-----------------------------------------------------------------------------
    Public Function translateEuroBColor(ByVal c As euroBColorOpts) As pHdColor
        Dim o As pHdColor
        If c = euroBColorOpts.SLV Then o = pHdColor.SLV
        If c = euroBColorOpts.BN Then o = pHdColor.BN
        If c = euroBColorOpts.ORB Then o = pHdColor.ORB
        If c = euroBColorOpts.MB Then o = pHdColor.MB
        If c = euroBColorOpts.SB Then o = pHdColor.SB
        If c = euroBColorOpts.BB Then o = pHdColor.BB
        Return o
    End Function
    ''' <summary>
    ''' The names do not always match: LowIron gives pGlColor.LowE and SatinEtched_LowIron gives
    ''' SatinLowE. Unmatched input returns pGlColor's zero value.
    ''' </summary>
    Public Function translateEuroBGlass(ByVal c As euroBGlassOpts) As pGlColor
        Dim o As pGlColor
        If c = euroBGlassOpts.Clear Then o = pGlColor.Clear
        If c = euroBGlassOpts.LowIron Then o = pGlColor.LowE
        If c = euroBGlassOpts.Rain Then o = pGlColor.Rain
        If c = euroBGlassOpts.SatinEtched Then o = pGlColor.Satin
        If c = euroBGlassOpts.Clear_SG Then o = pGlColor.ClearSG
        If c = euroBGlassOpts.LowIron_SG Then o = pGlColor.LowE_SG
        If c = euroBGlassOpts.Bronze Then o = pGlColor.Bronze
        If c = euroBGlassOpts.Grey Then o = pGlColor.Grey
        If c = euroBGlassOpts.GlueChip Then o = pGlColor.GlueChip
        If c = euroBGlassOpts.Droplets Then o = pGlColor.Droplets
        If c = euroBGlassOpts.SatinEtched_LowIron Then o = pGlColor.SatinLowE
        Return o
    End Function
    ''' <summary>
    ''' Returns 0.375 for every glass option; the argument is not read.
    ''' </summary>
    Public Function EuroBGlassThickness(ByVal c As euroBGlassOpts) As Single
        Return 0.375
    End Function
End Module
