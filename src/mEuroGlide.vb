Imports System.Xml
''' <summary>
''' Holds the shared state of a Euro Glide shower unit (glass make-up, color, door, fixed and extra
''' panel notches, towel bars, bar clamps and tall-channel deductions) and moves it to and from XML.
''' euroGlideReset puts every field back to a blank state. EuroGlideConfigSave writes the module
''' fields, the frmEuroGlide control values and the LeftPanel/RightPanel arrays through addElement,
''' addTbar and addPanels. EuroGlideConfigOpen reverses this: it checks the Configuration key first,
''' then sets Loading, resets, and reads back in an order the form depends on, ending with
''' readPanels, setPanels and Display. Customer deductions go through a temporary file named after
''' the customer number, which is stored in the database and then deleted.
''' </summary>
Module mEuroGlide
    ' ------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Glass make-up; the values are the frmEuroGlide cmbDoor indexes. Anything above Unit38 has
    ''' 1/2" panels.
    ''' </summary>
    Public Enum euroGOpts
        ''' <summary>
        ''' Declaration order makes these 0, 1 and 2. EuroGlideThickness tests with &gt; Unit38, and
        ''' saved files store the number through CInt, so inserting or reordering members changes
        ''' both the glass thickness and what older files load as.
        ''' </summary>
        Unit38
        Door38Panels12
        Unit12
    End Enum
    ' ------------------------------------------------------------------------------------------------
    Public euroGOpt As euroGOpts
    ''' <summary>
    ''' Color and glass share the Euro Bypass lists (cmbColor/cmbGlass indexes).
    ''' </summary>
    Public euroGColorOpt As euroBColorOpts
    Public euroGGlassOpt As euroBGlassOpts
    ''' <summary>
    ''' The same literal is the reset value and the fallback when a file has no euroGGlazedKD
    ''' element.
    ''' </summary>
    Public euroGGlazedKD As String = "Complete Unit"
    ''' <summary>
    ''' Saved as an integer and used as the cmbBarL SelectedIndex on open, so the list order must
    ''' follow the BP_Tbar values; reset sets it to -1, which clears the selection.
    ''' </summary>
    Public euroBTB As BP_Tbar
    ''' <summary>
    ''' Face clamps are applied to the Fixed and Extra panels.
    ''' </summary>
    Public applyFace As Boolean
    ''' <summary>
    ''' The fixed panel beside the door and the optional extra panel beyond it.
    ''' </summary>
    Public egFixed As m3dPanel.PanelDims
    ''' <summary>
    ''' Reset sets both to Nothing, and neither the save nor the open code writes them; only the
    ''' panels in LeftPanel and RightPanel are persisted.
    ''' </summary>
    Public egExtra As m3dPanel.PanelDims
    ''' <summary>
    ''' Notch of the fixed and extra panels: seat and rise sizes, level/plumb outages.
    ''' </summary>
    Public egFixedSeat As Single = 0
    Public egFixedRise As Single = 0
    ''' <summary>
    ''' "Level" and "Plumb" are also the values reset restores and the fallbacks open uses when a
    ''' key is absent.
    ''' </summary>
    Public egFixedSeatLev As String = "Level"
    Public egFixedRisePlm As String = "Plumb"
    Public egExtraSeat As Single = 0
    Public egExtraRise As Single = 0
    Public egExtraSeatLev As String = "Level"
    Public egExtraRisePlm As String = "Plumb"
    ''' <summary>
    ''' Towel bars on the fixed and extra panels; a zero span means none.
    ''' </summary>
    Public egFixedTB As mShowerUnit.TbarParam
    ''' <summary>
    ''' On open, readTbar always builds a fresh TbarParam for each, with location 1 and zero spans
    ''' when the file has no elements.
    ''' </summary>
    Public egExtraTB As mShowerUnit.TbarParam
    ''' <summary>
    ''' Spans of the second bar clamp on the fixed and extra panels (0 = none), and which of the
    ''' optional bar clamps are drawn.
    ''' </summary>
    Public egSpanFixed As Single = 0
    Public egSpanExtra As Single = 0
    ''' <summary>
    ''' Saved and restored as booleans with a False fallback; reset clears all three.
    ''' </summary>
    Public FixedBC2 As Boolean = False
    Public ExtraBC1 As Boolean = False
    Public ExtraBC2 As Boolean = False
    ''' <summary>
    ''' Top bar length and 90 degree adapter clamp count of the unit.
    ''' </summary>
    Public egBarLen As Single = 0
    ''' <summary>
    ''' These two are cleared by reset but are not written to or read from the configuration file.
    ''' </summary>
    Public eg90Count As Integer = 0
    ''' <summary>
    ''' How far the door is lowered below the curb (frmEuroDoorLower).
    ''' </summary>
    Public egDoorBelowCurb As Single = 0
    ''' <summary>
    ''' Deductions for the tall U-channel at the wall and the bottom.
    ''' </summary>
    Public dedWTall As String = "1/2"
    ''' <summary>
    ''' Fractions kept as text. They are saved both in a configuration and in customer defaults, and
    ''' euroGlideReset does not touch them. A value therefore carries over to the next unit unless a
    ''' file or a customer default replaces it, and both readers fall back to the current value.
    ''' </summary>
    Public dedBTall As String = "5/16"
    ''' <summary>
    ''' Overlap of the sliding door on the fixed panel and on the extra panel.
    ''' </summary>
    Public Const doorLap As Single = 2
    ' ------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 1/2" for the door only with a 1/2" unit, and for panels with any 1/2" option.
    ''' </summary>
    Public Function EuroGGlassThickness(ByVal door As Boolean) As Single
        ' Door: 1/2 only for Unit12. Panels: 1/2 for Door38Panels12 or Unit12. Example:
        ' Door38Panels12 gives a 0.375 door with 0.5 panels. After reset, euroGOpt is -1, which is
        ' not above Unit38, so both door and panels get 0.375.
        If door Then
            If euroGOpt = euroGOpts.Unit12 Then Return 0.5
        Else
            If euroGOpt > euroGOpts.Unit38 Then Return 0.5
        End If
        Return 0.375
    End Function
    ''' <summary>
    ''' Returns the module and camera to a blank Euro Glide state. Form controls are not touched
    ''' here.
    ''' </summary>
    Public Sub euroGlideReset()
        ' Puts the camera back at the origin with no rotation.
        Camera.X = 0
        Camera.Y = 0
        Camera.rx = 0
        Camera.ry = 0
        Camera.rz = 0
        ' The starting distance is nine times whatever FOV holds, so it follows the field of view
        ' rather than a fixed number.
        Camera.Z = Camera.FOV * 9

        Shower = New tShower
        ' This text is separate from the Camera fields; save writes getCameraAngle() and open
        ' reads the stored text back into CameraAngle.
        CameraAngle = "0,0,4500,0,0,0"
        branch = ""
        Product = "EuroGlide"
        UnitQty = 1

        DoorPanel = Nothing
        ' Three empty slots (0 to 2) per side; readPanels grows an array only when a file lists
        ' more panels than that.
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

        ' -1 matches no member and marks "nothing chosen", as in euroBypassReset.
        euroGColorOpt = -1
        euroGGlassOpt = -1
        euroGOpt = -1
        euroBTB = -1
        euroGGlazedKD = "Complete Unit"
        applyFace = False

        ' Setting these to Nothing leaves no fixed or extra panel until the form builds them
        ' again.
        egFixed = Nothing
        egExtra = Nothing
        egFixedSeat = 0 : egFixedRise = 0 : egFixedSeatLev = "Level" : egFixedRisePlm = "Plumb"
        egExtraSeat = 0 : egExtraRise = 0 : egExtraSeatLev = "Level" : egExtraRisePlm = "Plumb"
        egFixedTB = Nothing
        egExtraTB = Nothing
        egSpanFixed = 0
        egSpanExtra = 0
        FixedBC2 = False
        ExtraBC1 = False
        ExtraBC2 = False
        egBarLen = 0
        eg90Count = 0
        egDoorBelowCurb = 0
        ' threshold is cleared along with the rest, so a reset unit starts without one.
        threshold = False
    End Sub
#Region "Save File"
    Public Sub saveEuroGlide()
        Dim theFile As String = ""
        Dim fdlg As SaveFileDialog = New SaveFileDialog

        ' The Documents folder becomes the start folder only when lastFolder is still empty;
        ' otherwise the dialog picks its own start folder.
        If lastFolder = "" Then
            lastFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            fdlg.InitialDirectory = lastFolder
        End If
        fdlg.Filter = "XML Data|*.xml"
        fdlg.Title = "Save EDI File"
        ' The dialog result is not checked; a cancel leaves FileName empty, and the test below
        ' then skips the save.
        fdlg.ShowDialog()
        theFile = fdlg.FileName

        If theFile <> "" Then
            EuroGlideConfigSave(theFile)
            fdlg.RestoreDirectory = False
        End If
    End Sub
    ''' <summary>
    ''' Writes the configuration under a EuroConfig root. The names are the keys
    ''' EuroGlideConfigOpen reads; panel elements use the Pacific panel layout.
    ''' </summary>
    Public Sub EuroGlideConfigSave(ByVal File As String)
        Dim xml As New XmlDocument
        xml.LoadXml("<EuroConfig/>")
        Dim root As XmlNode = xml.SelectSingleNode("//EuroConfig")
        ' The default form instance supplies the control values, so the values saved are whatever
        ' the open frmEuroGlide currently shows.
        Dim f As frmEuroGlide = frmEuroGlide

        addElement(xml, root, "Configuration", "EuroGlide")
        ' The second entry of MyUser is recorded as the creator.
        addElement(xml, root, "Creator", MyUser(1))
        addElement(xml, root, "CreatedDate", Today.ToString("M/d/yy"))
        addElement(xml, root, "modifiedDescription", modifiedDescription)
        addElement(xml, root, "additionalNotes", additionalNotes)
        addElement(xml, root, "CameraAngle", getCameraAngle())
        addElement(xml, root, "txtMultiplier", f.txtMultiplier.Text)
        ' The key is "project" but it holds ckFabDoor; EuroGlideConfigOpen reads the same key back
        ' into ckFabDoor, so both sides must change together.
        addElement(xml, root, "project", f.ckFabDoor.Checked)
        addElement(xml, root, "UnitQty", UnitQty)
        addElement(xml, root, "optNORREVO", optNORREVO)
        addElement(xml, root, "optHDColor", optHDColor)
        addElement(xml, root, "optGLColor", optGLColor)
        ' Enums are stored as plain integers, so -1 ("nothing chosen") is written as it stands.
        addElement(xml, root, "euroGColorOpt", CInt(euroGColorOpt))
        addElement(xml, root, "euroGGlassOpt", CInt(euroGGlassOpt))
        addElement(xml, root, "euroGOpt", CInt(euroGOpt))
        addElement(xml, root, "euroBTB", CInt(euroBTB))
        addElement(xml, root, "euroGGlazedKD", euroGGlazedKD)
        addElement(xml, root, "applyFace", applyFace)
        addElement(xml, root, "cmbFace", f.cmbFace.SelectedIndex)
        ' The selected item itself is stored, not its index; open assigns it back through
        ' SelectedItem, so it only reselects if the list still holds an equal item.
        addElement(xml, root, "cmbPanelInstallB", f.cmbPanelInstallB.SelectedItem)
        addElement(xml, root, "cmbPanelInstallW", f.cmbPanelInstallW.SelectedItem)
        addElement(xml, root, "ckDam", f.ckDam.Checked)
        addElement(xml, root, "ckBulb", f.ckBulb.Checked)
        addElement(xml, root, "ckLAngle", f.ckLAngle.Checked)
        addElement(xml, root, "ckHandleLeft", f.ckHandleLeft.Checked)
        addElement(xml, root, "txtDW", f.txtDW.Text)
        addElement(xml, root, "txtDH", f.txtDH.Text)
        addElement(xml, root, "txtTotal", f.txtTotal.Text)
        addElement(xml, root, "txtExtra", f.txtExtra.Text)
        addElement(xml, root, "txtFixed", f.txtFixed.Text)
        addElement(xml, root, "lblLev", f.lblLev.Text)
        addElement(xml, root, "lblLW", f.lblLW.Text)
        addElement(xml, root, "lblRW", f.lblRW.Text)
        addElement(xml, root, "lblPlumbDistL", f.lblPlumbDistL.Text)
        addElement(xml, root, "lblPlumbDistR", f.lblPlumbDistR.Text)
        addElement(xml, root, "txtPSL", f.txtPSL.Text)
        addElement(xml, root, "txtPEL", f.txtPEL.Text)
        addElement(xml, root, "txtTBL", f.txtTBL.Text)
        addElement(xml, root, "txtPB", f.txtPB.Text)
        addElement(xml, root, "cmbHoleL", f.cmbHoleL.Text)

        addElement(xml, root, "egFixedSeat", egFixedSeat)
        addElement(xml, root, "egFixedRise", egFixedRise)
        addElement(xml, root, "egFixedSeatLev", egFixedSeatLev)
        addElement(xml, root, "egFixedRisePlm", egFixedRisePlm)
        addElement(xml, root, "egExtraSeat", egExtraSeat)
        addElement(xml, root, "egExtraRise", egExtraRise)
        addElement(xml, root, "egExtraSeatLev", egExtraSeatLev)
        addElement(xml, root, "egExtraRisePlm", egExtraRisePlm)
        ' Each bar becomes seven flat elements under the root, such as egFixedTBSpan, rather than
        ' a nested element.
        addTbar(xml, root, "egFixedTB", egFixedTB)
        addTbar(xml, root, "egExtraTB", egExtraTB)
        addElement(xml, root, "egSpanFixed", egSpanFixed)
        addElement(xml, root, "egSpanExtra", egSpanExtra)
        addElement(xml, root, "FixedBC2", FixedBC2)
        addElement(xml, root, "ExtraBC1", ExtraBC1)
        addElement(xml, root, "ExtraBC2", ExtraBC2)
        addElement(xml, root, "egDoorBelowCurb", egDoorBelowCurb)
        addElement(xml, root, "dedWTall", dedWTall)
        addElement(xml, root, "dedBTall", dedBTall)

        ' Left before Right; each side gets its own count element and numbered children.
        addPanels(xml, root, "Left", LeftPanel)
        addPanels(xml, root, "Right", RightPanel)

        xml.Save(File)
    End Sub
    ''' <summary>
    ''' The suffixes here (Location, Span, FromEdge, FromBtm, HoleSize, BTB, Desc) must match
    ''' readTbar exactly, or a saved bar reads back as its defaults.
    ''' </summary>
    Private Sub addTbar(xml As XmlDocument, root As XmlNode, name As String, tb As mShowerUnit.TbarParam)
        addElement(xml, root, name & "Location", CInt(tb.mTbarLocation))
        addElement(xml, root, name & "Span", tb.mTbarSpan)
        addElement(xml, root, name & "FromEdge", tb.mFromEdge)
        addElement(xml, root, name & "FromBtm", tb.mFromBtm)
        addElement(xml, root, name & "HoleSize", tb.mHoleSize)
        addElement(xml, root, name & "BTB", tb.mBTB)
        addElement(xml, root, name & "Desc", tb.mDesc)
    End Sub
    Private Function readTbar(xml As XmlNode, name As String) As mShowerUnit.TbarParam
        Dim tb As New mShowerUnit.TbarParam
        ' A missing location falls back to 1, and the sizes fall back to 0, so an absent bar reads
        ' as one with zero span, which means no bar.
        tb.mTbarLocation = readNode(xml, name & "Location", CInt(1))
        tb.mTbarSpan = readNode(xml, name & "Span", CInt(0))
        tb.mFromEdge = readNode(xml, name & "FromEdge", CInt(0))
        tb.mFromBtm = readNode(xml, name & "FromBtm", CInt(0))
        tb.mHoleSize = readNode(xml, name & "HoleSize", CInt(0))
        tb.mBTB = readNode(xml, name & "BTB", False)
        tb.mDesc = readNode(xml, name & "Desc", "")
        Return tb
    End Function
    ''' <summary>
    ''' Writes Left/RightPanels holding the count and one Left1..LeftN element a panel, each with
    ''' its Hardware list, in the layout HeavyConfigSave uses.
    ''' </summary>
    Public Sub addPanels(xml As XmlDocument, root As XmlNode, side As String, panels() As m3dPanel.PanelDims)
        ' The non-Nothing panels are counted first so the count element written below matches the
        ' number of numbered children.
        Dim count As Integer = 0
        For Each p In panels
            If p IsNot Nothing Then count += 1
        Next
        addElement(xml, root, side & "Panels", count)
        ' Finds the <Left/RightPanels> element just added under root so that the panel elements
        ' nest inside it.
        Dim list As XmlNode = root.SelectSingleNode(side & "Panels")
        ' Only present panels are numbered, so gaps close up. Example: [p, Nothing, q] is written
        ' as Left1 and Left2, and reads back into indexes 0 and 1.
        Dim n As Integer = 0
        For Each p In panels
            If p Is Nothing Then Continue For
            n += 1
            addEmptyElement(xml, list, side & n)
            Dim node As XmlNode = list.SelectSingleNode(side & n)
            addElement(xml, node, "pType", CInt(p.pType))
            addElement(xml, node, "pLocation", CInt(p.pLocation))
            addElement(xml, node, "pName", p.pName)
            addElement(xml, node, "pThick", p.pThick)
            addElement(xml, node, "pGlColor", p.pGlColor)
            addElement(xml, node, "pWidth", p.pWidth)
            addElement(xml, node, "levelL1", p.levelL1)
            addElement(xml, node, "levelS1", p.levelS1)
            addElement(xml, node, "pSeat1", p.pSeat1)
            addElement(xml, node, "levelL2", p.levelL2)
            addElement(xml, node, "pRise1", p.pRise1)
            addElement(xml, node, "plumbR1", p.plumbR1)
            addElement(xml, node, "pSeat2", p.pSeat2)
            addElement(xml, node, "levelL3", p.levelL3)
            addElement(xml, node, "pRise2", p.pRise2)
            addElement(xml, node, "plumbR2", p.plumbR2)
            addElement(xml, node, "pHeight", p.pHeight)
            addElement(xml, node, "pHeight2", p.pHeight2)
            addElement(xml, node, "uHeight", p.uHeight)
            addElement(xml, node, "pAngle", p.pAngle)
            addElement(xml, node, "pADJ", p.pADJ)
            addElement(xml, node, "tAngle", p.tAngle)
            addElement(xml, node, "sMiter", p.sMiter)
            addElement(xml, node, "pStep", p.pStep)
            addElement(xml, node, "pBeauty", p.pBeauty)
            addElement(xml, node, "pBeauty2", p.pBeauty2)
            addElement(xml, node, "isTrapped", p.isTrapped)
            addElement(xml, node, "deductForAngledWall", p.deductForAngledWall)
            With p.mTbars
                addElement(xml, node, "mTbarLocation", CInt(.mTbarLocation))
                addElement(xml, node, "mTbarSpan", .mTbarSpan)
                addElement(xml, node, "mFromEdge", .mFromEdge)
                addElement(xml, node, "mFromBtm", .mFromBtm)
                addElement(xml, node, "mHoleSize", .mHoleSize)
                addElement(xml, node, "mBTB", .mBTB)
                addElement(xml, node, "mDesc", .mDesc)
            End With
            ' Each panel's hardware list is written below its own Hardware element, which holds
            ' the item count.
            Dim hw() As mShowerUnit.pnlHardwareParam = p.mHardware
            ' A panel with no hardware array writes a count of 0 and no items.
            Dim hwCount As Integer = If(hw Is Nothing, 0, hw.Length)
            addElement(xml, node, "Hardware", hwCount)
            Dim hwNode As XmlNode = node.SelectSingleNode("Hardware")
            For h As Integer = 0 To hwCount - 1
                ' Items are numbered from 1 (Hardware1, Hardware2 …) while the array is indexed
                ' from 0; readPanels uses the same h + 1.
                addEmptyElement(xml, hwNode, "Hardware" & h + 1)
                Dim item As XmlNode = hwNode.SelectSingleNode("Hardware" & h + 1)
                addElement(xml, item, "mHardwareType", CInt(hw(h).mHardwareType))
                addElement(xml, item, "mHardwareLocation", CInt(hw(h).mHardwareLocation))
                addElement(xml, item, "mHardwareOffset", hw(h).mHardwareOffset)
                addElement(xml, item, "mOffsetFrom", CInt(hw(h).mOffsetFrom))
                addElement(xml, item, "mFabDetail", CInt(hw(h).mFabDetail))
            Next
        Next
    End Sub
    Public Sub readPanels(xml As XmlNode, side As String, ByRef panels() As m3dPanel.PanelDims)
        ' The count element becomes the number of panels to read; a missing element gives 0 and
        ' reads none.
        Dim c As Integer = CInt(dbl(readNodeItem(xml, side & "Panels", 0)))
        ' The array only grows, and Preserve keeps existing slots. With a count below the array
        ' length, the higher slots keep what they held; after euroGlideReset, that is Nothing.
        If c > panels.Length Then ReDim Preserve panels(c - 1)
        For cnt As Integer = 0 To c - 1
            Dim node As XmlNode = readNodeXml(xml, side & cnt + 1)
            ' A missing numbered element leaves that slot as it was rather than stopping the read.
            If node Is Nothing Then Continue For
            Dim p As New m3dPanel.PanelDims
            p.pType = readNode(node, "pType", "")
            p.pLocation = readNode(node, "pLocation", "")
            p.pName = readNode(node, "pName", "")
            p.pThick = readNode(node, "pThick", 0.375)
            p.pGlColor = readNode(node, "pGlColor", "Clear")
            p.pWidth = readNode(node, "pWidth", "")
            p.levelL1 = readNode(node, "levelL1", "")
            p.levelS1 = readNode(node, "levelS1", "Level")
            p.pSeat1 = readNode(node, "pSeat1", "")
            p.levelL2 = readNode(node, "levelL2", "")
            p.pRise1 = readNode(node, "pRise1", "")
            p.plumbR1 = readNode(node, "plumbR1", "")
            p.pSeat2 = readNode(node, "pSeat2", "")
            p.levelL3 = readNode(node, "levelL3", "")
            p.pRise2 = readNode(node, "pRise2", "")
            p.plumbR2 = readNode(node, "plumbR2", "")
            p.pHeight = readNode(node, "pHeight", "")
            p.pHeight2 = readNode(node, "pHeight2", "")
            p.uHeight = readNode(node, "uHeight", "")
            p.pAngle = readNode(node, "pAngle", "")
            p.pADJ = readNode(node, "pADJ", False)
            p.tAngle = readNode(node, "tAngle", "")
            p.sMiter = readNode(node, "sMiter", "")
            p.pStep = readNode(node, "pStep", "0")
            p.pBeauty = readNode(node, "pBeauty", "0")
            p.pBeauty2 = readNode(node, "pBeauty2", "0")
            p.isTrapped = readNode(node, "isTrapped", "False")
            p.deductForAngledWall = readNode(node, "deductForAngledWall", "False")
            With p.mTbars
                .mTbarLocation = readNode(node, "mTbarLocation", CInt(1))
                .mTbarSpan = readNode(node, "mTbarSpan", CInt(0))
                .mFromEdge = readNode(node, "mFromEdge", CInt(0))
                .mFromBtm = readNode(node, "mFromBtm", CInt(0))
                .mHoleSize = readNode(node, "mHoleSize", CInt(0))
                .mBTB = readNode(node, "mBTB", False)
                .mDesc = readNode(node, "mDesc", "")
            End With
            ' The Hardware element holds the item count, written by addPanels.
            Dim hc As Integer = CInt(dbl(readNodeItem(node, "Hardware", 0)))
            For h As Integer = 0 To hc - 1
                Dim hn As XmlNode = readNodeXml(node, "Hardware" & h + 1)
                Dim itm As New mShowerUnit.pnlHardwareParam
                itm.mHardwareType = readNode(hn, "mHardwareType", "")
                itm.mHardwareLocation = readNode(hn, "mHardwareLocation", "")
                itm.mHardwareOffset = readNode(hn, "mHardwareOffset", "")
                itm.mOffsetFrom = readNode(hn, "mOffsetFrom", "")
                itm.mFabDetail = readNode(hn, "mFabDetail", CInt(0))
                ' The array grows by one slot per item, so after the loop it holds exactly hc
                ' entries.
                ReDim Preserve p.mHardware(h)
                p.mHardware(h) = itm
            Next
            ' The slot is replaced whole; any panel already there is dropped.
            panels(cnt) = p
        Next
    End Sub
#End Region
#Region "Open File"
    Public Sub openEuroGlide()
        Dim theFile As String = ""
        Dim fdlg As OpenFileDialog = New OpenFileDialog

        ' Same start-folder rule as saveEuroGlide: only used while lastFolder is empty.
        If lastFolder = "" Then
            lastFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            fdlg.InitialDirectory = lastFolder
        End If
        fdlg.Filter = "XML Data|*.xml"
        fdlg.Title = "Open EDI File"
        fdlg.ShowDialog()
        theFile = fdlg.FileName

        ' A cancelled dialog leaves FileName empty, so nothing is opened.
        If theFile <> "" Then
            EuroGlideConfigOpen(theFile)
            fdlg.RestoreDirectory = False
        End If
    End Sub
    ''' <summary>
    ''' Reads a file written by EuroGlideConfigSave. A file of another series is refused and the
    ''' current configuration is kept.
    ''' </summary>
    Public Sub EuroGlideConfigOpen(ByVal file As String)
        Dim config As New XmlDocument
        ' With no resolver, external references in the file (DTDs, entities) are not fetched while
        ' loading.
        config.XmlResolver = Nothing
        config.Load(file)
        Dim x As XmlNode = config
        Dim f As frmEuroGlide = frmEuroGlide

        ' The type is checked before any state changes, so a file of another series leaves the
        ' current configuration and form untouched.
        Dim typeNode As String = readNode(x, "Configuration")
        If typeNode <> "EuroGlide" Then MsgBox("Configuration: " & typeNode & vbCrLf & "Invalid Configuration Type for this form", vbInformation, "Configuration Load") : Exit Sub

        ' Loading stays True from before the reset until every value and panel has been read; only
        ' then are setPanels and Display run, once.
        Loading = True
        ' Resetting first means a key missing from the file takes the fallback given to readNode
        ' rather than the previous unit's value. CameraAngle is the exception in effect: its
        ' fallback is the current value, which reset has just set to "0,0,4500,0,0,0". dedWTall
        ' and dedBTall fall back to their current values, which reset leaves alone.
        euroGlideReset()

        modifiedDescription = readNode(x, "modifiedDescription")
        additionalNotes = readNode(x, "additionalNotes")
        CameraAngle = readNode(x, "CameraAngle", CameraAngle)
        f.txtMultiplier.Text = readNode(x, "txtMultiplier", "1")
        f.ckFabDoor.Checked = readNode(x, "project", "False")
        UnitQty = readNode(x, "UnitQty", "1")
        optNORREVO = readNode(x, "optNORREVO", "False")
        f.ckNORREVO.Checked = optNORREVO
        optHDColor = readNode(x, "optHDColor")
        optGLColor = readNode(x, "optGLColor")

        ' Combo indexes are the enum values, so the lists must be in enum order.
        euroGOpt = CInt(readNode(x, "euroGOpt", "-1"))
        f.cmbDoor.SelectedIndex = euroGOpt
        euroGColorOpt = CInt(readNode(x, "euroGColorOpt", "-1"))
        ' Only the upper bound is checked; an index at or past the list's item count leaves the
        ' combo as it was, while the module field still takes the file's value.
        If euroGColorOpt < f.cmbColor.Items.Count Then f.cmbColor.SelectedIndex = euroGColorOpt
        euroGGlassOpt = CInt(readNode(x, "euroGGlassOpt", "-1"))
        If euroGGlassOpt < f.cmbGlass.Items.Count Then f.cmbGlass.SelectedIndex = euroGGlassOpt
        euroBTB = CInt(readNode(x, "euroBTB", "-1"))
        f.cmbBarL.SelectedIndex = euroBTB
        euroGGlazedKD = readNode(x, "euroGGlazedKD", "Complete Unit")
        applyFace = readNode(x, "applyFace", "False")
        f.ckApplyFace.Checked = applyFace
        f.cmbFace.SelectedIndex = CInt(readNode(x, "cmbFace", "-1"))
        f.cmbPanelInstallB.SelectedItem = readNode(x, "cmbPanelInstallB")
        f.cmbPanelInstallW.SelectedItem = readNode(x, "cmbPanelInstallW")
        f.ckDam.Checked = readNode(x, "ckDam", "False")
        f.ckBulb.Checked = readNode(x, "ckBulb", "True")
        f.ckLAngle.Checked = readNode(x, "ckLAngle", "False")
        f.ckHandleLeft.Checked = readNode(x, "ckHandleLeft", "False")
        f.txtDW.Text = readNode(x, "txtDW")
        f.txtDH.Text = readNode(x, "txtDH")
        f.txtTotal.Text = readNode(x, "txtTotal")
        f.txtExtra.Text = readNode(x, "txtExtra", "0")
        f.txtFixed.Text = readNode(x, "txtFixed", "0")
        f.lblLev.Text = readNode(x, "lblLev", "Level")
        f.lblLW.Text = readNode(x, "lblLW", "Plumb")
        f.lblRW.Text = readNode(x, "lblRW", "Plumb")
        f.lblPlumbDistL.Text = readNode(x, "lblPlumbDistL", "0")
        f.lblPlumbDistR.Text = readNode(x, "lblPlumbDistR", "0")
        ' Set after cmbBarL, whose change handler fills them with the bar's standard sizes.
        f.txtPSL.Text = readNode(x, "txtPSL")
        f.txtPEL.Text = readNode(x, "txtPEL")
        f.txtTBL.Text = readNode(x, "txtTBL")
        f.txtPB.Text = readNode(x, "txtPB")
        f.cmbHoleL.Text = readNode(x, "cmbHoleL", "7/16")

        egFixedSeat = readNode(x, "egFixedSeat", "0")
        egFixedRise = readNode(x, "egFixedRise", "0")
        egFixedSeatLev = readNode(x, "egFixedSeatLev", "Level")
        egFixedRisePlm = readNode(x, "egFixedRisePlm", "Plumb")
        egExtraSeat = readNode(x, "egExtraSeat", "0")
        egExtraRise = readNode(x, "egExtraRise", "0")
        egExtraSeatLev = readNode(x, "egExtraSeatLev", "Level")
        egExtraRisePlm = readNode(x, "egExtraRisePlm", "Plumb")
        ' readTbar returns new instances, replacing the Nothing left by reset.
        egFixedTB = readTbar(x, "egFixedTB")
        egExtraTB = readTbar(x, "egExtraTB")
        egSpanFixed = readNode(x, "egSpanFixed", "0")
        egSpanExtra = readNode(x, "egSpanExtra", "0")
        FixedBC2 = readNode(x, "FixedBC2", "False")
        ExtraBC1 = readNode(x, "ExtraBC1", "False")
        ExtraBC2 = readNode(x, "ExtraBC2", "False")
        egDoorBelowCurb = readNode(x, "egDoorBelowCurb", "0")
        dedWTall = readNode(x, "dedWTall", dedWTall)
        dedBTall = readNode(x, "dedBTall", dedBTall)

        ' Runs after euroGlideReset, so each side starts from three empty slots and grows only for
        ' files with more panels.
        readPanels(x, "Left", LeftPanel)
        readPanels(x, "Right", RightPanel)

        Loading = False
        ' Panels are rebuilt from the restored values before the view is redrawn.
        f.setPanels()
        f.Display()
    End Sub
#End Region
#Region "Customer Defaults"
    ''' <summary>
    ''' Stores the current deductions for one customer through a temporary XML file, as the Pacific
    ''' defaults are stored.
    ''' </summary>
    Public Sub saveCustomerEuroGlideDefaults(ByVal custnumb As String)
        ' The temporary file is named after the customer number, so the save and load for the same
        ' customer use the same path.
        Dim mySaveFile As String = tmpPath & custnumb & ".xml"
        Dim xml As New XmlDocument
        xml.LoadXml("<EuroDefault/>")
        Dim root As XmlNode = xml.SelectSingleNode("//EuroDefault")
        addElement(xml, root, "Configuration", "EuroGlide")
        addElement(xml, root, "Creator", MyUser(1))
        addElement(xml, root, "CreatedDate", Today.ToString("M/d/yy"))
        addElement(xml, root, "dedBtm", dedBtm)
        addElement(xml, root, "dedWCL", dedWCL)
        addElement(xml, root, "dedWCP", dedWCP)
        addElement(xml, root, "dedWTall", dedWTall)
        addElement(xml, root, "dedWHI", dedWHI)
        addElement(xml, root, "dedWLO", dedWLO)
        addElement(xml, root, "dedWNO", dedWNO)
        addElement(xml, root, "dedBCL", dedBCL)
        addElement(xml, root, "dedBCP", dedBCP)
        addElement(xml, root, "dedBTall", dedBTall)
        addElement(xml, root, "dedBHI", dedBHI)
        addElement(xml, root, "dedBLO", dedBLO)
        addElement(xml, root, "dedBNO", dedBNO)
        xml.Save(mySaveFile)
        ' The database keeps the file contents under the "euroglide" key; the local copy is then
        ' deleted.
        dbUpdateCustomerDefault(custnumb, "euroglide", mySaveFile)
        Kill(mySaveFile)
    End Sub
    ''' <summary>
    ''' Reads the customer's stored deductions, if any, and turns btn green; without a record the
    ''' current values stay and btn is cleared.
    ''' </summary>
    Public Sub loadCustomerEuroGlideDefaults(ByVal custNumb As String, ByVal btn As Button, Optional ByVal supressMsg As Boolean = False)
        Dim mySaveFile As String = tmpPath & custNumb & ".xml"
        Try
            ' Fetches the stored record into the temporary file. Any failure, including no record,
            ' an unreadable file or a Configuration mismatch, goes to the Catch, which leaves the
            ' remaining values as they were and clears the button color.
            dbReadCustomerDefault(custNumb, "euroglide", mySaveFile, False)
            Dim xml As New XmlDocument
            xml.Load(mySaveFile)
            Dim x As XmlNode = xml
            ' Throwing here sends a record of another series to the same "not set" path as a
            ' missing record.
            If readNode(x, "Configuration") <> "EuroGlide" Then Throw New Exception("no defaults")
            dedBtm = readNode(x, "dedBtm", dedBtm)
            dedWCL = readNode(x, "dedWCL", dedWCL)
            dedWCP = readNode(x, "dedWCP", dedWCP)
            dedWTall = readNode(x, "dedWTall", dedWTall)
            dedWHI = readNode(x, "dedWHI", dedWHI)
            dedWLO = readNode(x, "dedWLO", dedWLO)
            dedWNO = readNode(x, "dedWNO", dedWNO)
            dedBCL = readNode(x, "dedBCL", dedBCL)
            dedBCP = readNode(x, "dedBCP", dedBCP)
            dedBTall = readNode(x, "dedBTall", dedBTall)
            dedBHI = readNode(x, "dedBHI", dedBHI)
            dedBLO = readNode(x, "dedBLO", dedBLO)
            dedBNO = readNode(x, "dedBNO", dedBNO)
            ' Green marks that this customer's defaults were loaded.
            btn.BackColor = Color.YellowGreen
        Catch ex As Exception
            ' supressMsg lets callers load defaults without the message box, such as when a
            ' customer is picked automatically.
            If supressMsg = False Then MsgBox("Defaults not set yet!")
            btn.BackColor = SystemColors.Control
        End Try
        ' The file may not exist when the read failed, so any error while deleting it is ignored.
        Try
            Kill(mySaveFile)
        Catch ex As Exception
        End Try
    End Sub
#End Region
End Module
