' Builds the 3D glass layout for a sliding-door shower from the form's inputs. setPanels resets
' the shared Shower model and adds the door first, then the Fixed and Extra panels on opposite
' sides of it, then the stored LeftPanel/RightPanel arrays. After the panels are in place it adds
' clamps, glass, header, channels, clips and parts. Every added panel gets an index from
' addPanel_3D. The panel objects keep that index in pi, so later steps can reach the matching
' Shower.pDims entry. Adding a panel beside another clears that neighbour's last-panel flag and
' sets its outage on that side to plumb, so only the outermost panel on each side keeps the wall
' outage from lblLW/lblRW.
Imports QE_Creator.m3dPanel
Imports QE_Creator.mShowerUnit

Partial Public Class frmEuroGlide
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' setPanels does nothing until this flag is true.
    ''' </summary>
    Private frmLoaded As Boolean

    ''' <summary>
    ''' setTowelBars reads this as the handle span, and "0" here means a towel bar is used instead
    ''' of a handle.
    ''' </summary>
    Friend WithEvents txtPSL As DimensionBox
    ''' <summary>
    ''' Distance from the panel edge, used for both the towel bar and the handle.
    ''' </summary>
    Friend WithEvents txtPEL As DimensionBox
    ''' <summary>
    ''' Towel bar span; it is read only when txtPSL is "0".
    ''' </summary>
    Friend WithEvents txtTBL As DimensionBox
    ''' <summary>
    ''' Height from the bottom. For a handle this is where the span is centred.
    ''' </summary>
    Friend WithEvents txtPB As DimensionBox
    ''' <summary>
    ''' Right wall outage text, which is applied only to the outermost right-side panel.
    ''' </summary>
    Friend WithEvents lblRW As System.Windows.Forms.Label
    ''' <summary>
    ''' Left wall outage text, which is applied only to the outermost left-side panel.
    ''' </summary>
    Friend WithEvents lblLW As System.Windows.Forms.Label
    Friend WithEvents lblPlumbDistL As System.Windows.Forms.Label
    Friend WithEvents lblPlumbDistR As System.Windows.Forms.Label
    ''' <summary>
    ''' Its text is stored as the bar or handle description. Selected indices 11 and 17 mark a
    ''' ladder handle.
    ''' </summary>
    Friend WithEvents cmbBarL As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Fills exactly one of the two parameter sets, either a towel bar or a handle, depending on
    ''' whether txtPSL is "0". The other set stays as a fresh default, and both are passed on
    ''' together.
    ''' </summary>
    Private Sub setTowelBars(ByRef ishower As tShower, ByRef ipanel As PanelDims)
        With Me
            ' Unlike setPanels, this compares the raw text, so an entry such as "0.0" gets past
            ' this check.
            If .txtDW.Text = "0" Or .txtDH.Text = "0" Then Exit Sub

            Dim L1 As New TbarParam
            If .txtPSL.Text = "0" Then
                L1.mTbarLocation = IIf(.ckHandleLeft.Checked, PanelEdges.LeftEdge, PanelEdges.RightEdge)
                L1.mTbarSpan = CSng(.txtTBL.Text)
                L1.mFromEdge = CSng(.txtPEL.Text)
                ' A knob is flagged when the description contains either phrase.
                L1.mKnob = InStr(.cmbBarL.Text, "with Knob") > 0 Or InStr(.cmbBarL.Text, "Back Knob") > 0
                L1.mFromBtm = CSng(.txtPB.Text)
                L1.mHoleSize = Decm(.cmbHoleL.Text)
                L1.mDesc = .cmbBarL.Text
            End If

            Dim LH As New HandleParam
            If .txtPSL.Text <> "0" Then
                LH.mHandleLocation = IIf(.ckHandleLeft.Checked, PanelEdges.LeftEdge, PanelEdges.RightEdge)
                LH.mHandleSpan = CSng(.txtPSL.Text)
                ' Stores the bottom of the handle so that the handle is centred on txtPB. For
                ' example, txtPB 40 with span 12 gives 40 - 6 = 34.
                LH.mHandleFromBtm = CDbl(.txtPB.Text) - LH.mHandleSpan / 2
                LH.mHandleFromEdge = CSng(.txtPEL.Text)
                LH.mHoleSize = Decm(.cmbHoleL.Text)
                LH.mLadder = .cmbBarL.SelectedIndex = 11 Or .cmbBarL.SelectedIndex = 17 ' Ladder
                LH.mDesc = .cmbBarL.Text
            End If

            AddEuroGlideTbar_3D(ishower, ipanel, L1, .ckHandleLeft.Checked, LH)
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the whole shower from scratch each time it is called.
    ''' </summary>
    Public Sub setPanels()
        If Loading Then Exit Sub
        If Not frmLoaded Then Exit Sub
        If dbl(Me.txtDW.Text) = 0 Or dbl(Me.txtDH.Text) = 0 Then Exit Sub
        ' A new model is created, so any earlier panels, clamps and hardware are discarded.
        Shower = New tShower

        Shower.Color = translateEuroBColor(euroGColorOpt)
        Shower.Glass = translateEuroBGlass(euroGGlassOpt)

        Shower.Thold = False
        Shower.NORREVO = optNORREVO
        optGlazedKD = euroGGlazedKD
        ' Only indices 0 to 4 are mapped. Any other index, including -1 for no selection, leaves
        ' atBtm as it was.
        If Me.cmbPanelInstallB.SelectedIndex = 0 Then atBtm = PanelStyles.Hi
        If Me.cmbPanelInstallB.SelectedIndex = 1 Then atBtm = PanelStyles.Low
        If Me.cmbPanelInstallB.SelectedIndex = 2 Then atBtm = PanelStyles.Clamp
        If Me.cmbPanelInstallB.SelectedIndex = 3 Then atBtm = PanelStyles.Clip
        If Me.cmbPanelInstallB.SelectedIndex = 4 Then atBtm = PanelStyles.none

        ' This uses the same mapping as the bottom install combo, and the same rule holds for
        ' unmapped indices.
        If Me.cmbPanelInstallW.SelectedIndex = 0 Then atWall = PanelStyles.Hi
        If Me.cmbPanelInstallW.SelectedIndex = 1 Then atWall = PanelStyles.Low
        If Me.cmbPanelInstallW.SelectedIndex = 2 Then atWall = PanelStyles.Clamp
        If Me.cmbPanelInstallW.SelectedIndex = 3 Then atWall = PanelStyles.Clip
        If Me.cmbPanelInstallW.SelectedIndex = 4 Then atWall = PanelStyles.none

        EraseManualClampsBtm()
        EraseManualClampsWall()
        cleanHardware()

        ' Add door(s)
        Dim ii As Integer = addPanel_3D(Shower)
        ' The door is named "DoorE", which setClampsAndGlass skips. Its pIndex is -1, while the
        ' side panels start at 0.
        Shower.pDims(ii) = New PanelDims(panelTypes.Door, CType(-1, iLoc))
        Shower.pDims(ii).pIndex = -1
        Shower.pDims(ii).pName = "DoorE"
        Shower.pDims(ii).pGlColor = Me.cmbGlass.Text
        Shower.pDims(ii).pThick = EuroGGlassThickness(True)
        Shower.pDims(ii).pWidth = dbl(Me.txtDW.Text)
        Shower.pDims(ii).pHeight = Me.txtDH.Text
        Shower.pDims(ii).uHeight = Me.txtDH.Text
        Shower.pDims(ii).pHeight2 = Me.txtDH.Text
        Shower.pDims(ii).pAngle = 0
        Shower.pDims(ii).pi = ii
        ' The door starts out as the last panel on both sides. setFixedLeftOfDoor,
        ' setFixedRightOfDoor and the SetPanels methods clear these flags when a panel is added
        ' beside it.
        Shower.pDims(ii).lastPanelLeft = True
        Shower.pDims(ii).lastPanelRight = True
        Shower.pDims(ii).pLocation = IIf(Not Me.ckHandleLeft.Checked, iLoc.iDoorRight, iLoc.iDoorLeft)
        Shower.pDims(ii).setLeftOutage(Me.lblLW.Text, Me.lblPlumbDistL.Text)
        Shower.pDims(ii).setRightOutage(Me.lblRW.Text, Me.lblPlumbDistR.Text)

        DrawPanelE(Shower, Shower.pDims(ii))
        setTowelBars(Shower, Shower.pDims(ii))

        ' DoorPanel must be set before the side panels are added, because they update its
        ' last-panel flags and outages.
        DoorPanel = Shower.pDims(ii)

        ' When the handle is on the left, Fixed goes to the right of the door and Extra to the
        ' left; otherwise the sides swap. The Fixed and Extra panels are added before the array
        ' panels, so each array panel sits farther from the door.
        If Me.ckHandleLeft.Checked Then
            setFixedRightOfDoor(dbl(Me.txtFixed.Text), "Fixed")
            SetPanelsRightOfDoor()
            setFixedLeftOfDoor(dbl(Me.txtExtra.Text), "Extra")
            SetPanelsLeftOfDoor()
        Else
            setFixedLeftOfDoor(dbl(Me.txtFixed.Text), "Fixed")
            SetPanelsLeftOfDoor()
            setFixedRightOfDoor(dbl(Me.txtExtra.Text), "Extra")
            SetPanelsRightOfDoor()
        End If

        SetEuroGlideGlassObject(DoorPanel)
        ' A zero-width Fixed panel is skipped here because setFixed*OfDoor keeps the egFixed
        ' object even when its width is zero. An Extra panel of width zero is set to Nothing
        ' there, so it needs no check here.
        If dbl(Me.txtFixed.Text) <> 0 Then setClampsAndGlass(egFixed)
        setClampsAndGlass(egExtra)

        ' Indexes RightPanel with the bounds of LeftPanel. Entries that are Nothing are skipped
        ' inside setClampsAndGlass.
        For ii = 0 To UBound(LeftPanel)
            setClampsAndGlass(LeftPanel(ii))
            setClampsAndGlass(RightPanel(ii))
        Next

        CalculateHeader()

        addEuroGlideHeaderDetail(Shower, Shower.pDims(0), Me.ckHandleLeft.Checked)

        If Me.ckDam.Checked Then setEuroHorizChannel(Shower)

        setHorizChannel(Shower)
        setVertChannel(Shower)

        setHorizPanelClips(Shower)
        setVertPanelClips(Shower)

        Call CalculateEuroGlideParts()

        liveFeedback()
    End Sub

    ''' <summary>
    ''' Uses thisPanel.pi to find the matching Shower.pDims entry. Clamps and glass are then kept in
    ''' step between the panel object and that entry.
    ''' </summary>
    Private Sub setClampsAndGlass(ByRef thisPanel As PanelDims)
        If thisPanel Is Nothing Then Exit Sub
        If thisPanel.pName = "DoorE" Then Exit Sub
        Dim i As Integer = thisPanel.pi
        ' Add Auto Clamps
        ' Add Manual Clamps
        ' Calculate Glass
        If thisPanel.pName = "Half Panel - Inline" And applyFace OrElse thisPanel.pName <> "Half Panel - Inline" Then
            addAutoClamps(Shower, Shower.pDims(i))
        End If
        addEuroManualClamps(Shower, Shower.pDims(i), thisPanel.pLocation, thisPanel.pIndex)

        ' The hardware gathered by the clamp calls becomes the panel's clamp list, and it is
        ' copied back to the caller's panel object.
        Shower.pDims(i).mClamps = Shower.pDims(i).mHardware
        thisPanel.mClamps = Shower.pDims(i).mClamps

        SetEuroGlideGlassObject(thisPanel)
        Shower.pDims(i).glassLite = thisPanel.glassLite
    End Sub

    ''' <summary>
    ''' Adds a Fixed or Extra panel to the left of the door, and then updates the door so it is no
    ''' longer the left end.
    ''' </summary>
    Private Sub setFixedLeftOfDoor(ByVal width As Single, ByVal ID As String)
        ' Extra Panel Left Of Door
        If ID = "Fixed" And egFixed Is Nothing Then egFixed = New PanelDims
        If ID = "Extra" And egExtra Is Nothing Then egExtra = New PanelDims
        ' A zero-width Extra panel is cleared to Nothing. A zero-width Fixed panel keeps its
        ' object but is not added to the shower.
        If width = 0 And ID = "Extra" Then egExtra = Nothing
        If width = 0 Then Exit Sub
        Dim ex As Integer = addPanel_3D(Shower)
        Shower.pDims(ex) = New PanelDims(panelTypes.LevelPanel, iLoc.iLeft)
        Shower.pDims(ex).pIndex = 0
        Shower.pDims(ex).pName = ID
        Shower.pDims(ex).pWidth = width
        Shower.pDims(ex).pGlColor = Me.cmbGlass.Text
        Shower.pDims(ex).pThick = EuroGGlassThickness(False)
        Shower.pDims(ex).pHeight = Me.txtDH.Text
        Shower.pDims(ex).pHeight2 = Me.txtDH.Text
        Shower.pDims(ex).uHeight = Me.txtDH.Text
        Shower.pDims(ex).pAngle = 0
        Shower.pDims(ex).pi = ex

        ' If Fixed Seat Then Change This Panel to a Notched Panel
        If ID = "Fixed" And CDbl(egFixedSeat) > 0 Then
            Shower.pDims(ex).pSeat1 = CSng(egFixedSeat)
            Shower.pDims(ex).pRise1 = CSng(egFixedRise)
            Shower.pDims(ex).levelL2 = egFixedSeatLev
            Shower.pDims(ex).plumbR1 = egFixedRisePlm
            ' A seat turns this into a notched panel. The second height drops by the rise less the
            ' seat-level outage. For example, 72 - (20 - 0.25) = 52.25.
            Shower.pDims(ex).pHeight2 -= (egFixedRise - dblHOutage(egFixedSeatLev))
            Shower.pDims(ex).pType = panelTypes.NotchedPanel
        ElseIf ID = "Extra" And CDbl(egExtraSeat) > 0 Then
            Shower.pDims(ex).pSeat1 = CSng(egExtraSeat)
            Shower.pDims(ex).pRise1 = CSng(egExtraRise)
            Shower.pDims(ex).levelL2 = egExtraSeatLev
            Shower.pDims(ex).plumbR1 = egExtraRisePlm
            Shower.pDims(ex).pHeight2 -= (egExtraRise - dblHOutage(egExtraSeatLev))
            Shower.pDims(ex).pType = panelTypes.NotchedPanel
        End If

        Shower.pDims(ex).lastPanelRight = False
        ' This panel is the left end only when no array panels follow it on the left.
        Shower.pDims(ex).lastPanelLeft = LeftPanel(0) Is Nothing
        Shower.pDims(ex).setLeftOutage(Me.lblLW.Text, Me.lblPlumbDistL.Text)

        DrawPanelE(Shower, Shower.pDims(ex))
        Dim Tb As TbarParam = Nothing
        If ID = "Fixed" Then Tb = egFixedTB
        If ID = "Extra" Then Tb = egExtraTB
        Shower.pDims(ex).mTbars = Tb
        ' A towel bar is drawn only if the stored parameters have a nonzero span.
        If Tb.mTbarSpan <> 0 Then AddTbar_3D(Shower, Shower.pDims(ex), Tb.mTbarLocation, Tb.mTbarSpan, Tb.mFromEdge, Tb.mFromBtm, Tb.mHoleSize, Tb.mBTB)

        If ID = "Fixed" Then
            ' setValues receives the module-level panel object and the new shower entry. The
            ' door's left side then becomes a plumb joint to this panel.
            setValues(egFixed, Shower.pDims(ex))
            DoorPanel.setLeftOutage("Plumb", 0)
            DoorPanel.lastPanelLeft = False
        End If
        If ID = "Extra" Then
            setValues(egExtra, Shower.pDims(ex))
            DoorPanel.setLeftOutage("Plumb", 0)
            DoorPanel.lastPanelLeft = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors setFixedLeftOfDoor on the right side, using the right outage labels and
    ''' RightPanel(0) to decide whether this panel is the right end.
    ''' </summary>
    Private Sub setFixedRightOfDoor(ByVal width As Single, ByVal ID As String)
        ' Extra Panel Right Of Door
        If ID = "Fixed" And egFixed Is Nothing Then egFixed = New PanelDims
        If ID = "Extra" And egExtra Is Nothing Then egExtra = New PanelDims
        If width = 0 And ID = "Extra" Then egExtra = Nothing
        If width = 0 Then Exit Sub
        Dim ex As Integer = addPanel_3D(Shower)
        Shower.pDims(ex) = New PanelDims(panelTypes.LevelPanel, iLoc.iRight)
        Shower.pDims(ex).pIndex = 0
        Shower.pDims(ex).pName = ID
        Shower.pDims(ex).pWidth = width
        Shower.pDims(ex).pGlColor = Me.cmbGlass.Text
        Shower.pDims(ex).pThick = EuroGGlassThickness(False)
        Shower.pDims(ex).pHeight = Me.txtDH.Text
        Shower.pDims(ex).pHeight2 = Me.txtDH.Text
        Shower.pDims(ex).uHeight = Me.txtDH.Text
        Shower.pDims(ex).pAngle = 0
        Shower.pDims(ex).pi = ex
        ' If Fixed Seat Then Change This Panel to a Notched Panel
        If ID = "Fixed" And CDbl(egFixedSeat) > 0 Then
            Shower.pDims(ex).pSeat1 = CSng(egFixedSeat)
            Shower.pDims(ex).pRise1 = CSng(egFixedRise)
            Shower.pDims(ex).levelL2 = egFixedSeatLev
            Shower.pDims(ex).plumbR1 = egFixedRisePlm
            ' This applies the same notch height adjustment as on the left side.
            Shower.pDims(ex).pHeight2 -= (egFixedRise - dblHOutage(egFixedSeatLev))
            Shower.pDims(ex).pType = panelTypes.NotchedPanel
        ElseIf ID = "Extra" And CDbl(egExtraSeat) > 0 Then
            Shower.pDims(ex).pSeat1 = CSng(egExtraSeat)
            Shower.pDims(ex).pRise1 = CSng(egExtraRise)
            Shower.pDims(ex).levelL2 = egExtraSeatLev
            Shower.pDims(ex).plumbR1 = egExtraRisePlm
            Shower.pDims(ex).pHeight2 -= (egExtraRise - dblHOutage(egExtraSeatLev))
            Shower.pDims(ex).pType = panelTypes.NotchedPanel
        End If
        Shower.pDims(ex).lastPanelLeft = False
        ' This panel is the right end only when there are no right-side array panels.
        Shower.pDims(ex).lastPanelRight = RightPanel(0) Is Nothing
        Shower.pDims(ex).setRightOutage(Me.lblRW.Text, Me.lblPlumbDistR.Text)

        DrawPanelE(Shower, Shower.pDims(ex))
        Dim Tb As TbarParam = Nothing
        If ID = "Fixed" Then Tb = egFixedTB
        If ID = "Extra" Then Tb = egExtraTB
        Shower.pDims(ex).mTbars = Tb
        If Tb.mTbarSpan <> 0 Then AddTbar_3D(Shower, Shower.pDims(ex), Tb.mTbarLocation, Tb.mTbarSpan, Tb.mFromEdge, Tb.mFromBtm, Tb.mHoleSize, Tb.mBTB)

        If ID = "Fixed" Then
            setValues(egFixed, Shower.pDims(ex))
            ' The door's right side becomes a plumb joint and is no longer the outermost panel.
            DoorPanel.setRightOutage("Plumb", 0)
            DoorPanel.lastPanelRight = False
        End If
        If ID = "Extra" Then
            setValues(egExtra, Shower.pDims(ex))
            DoorPanel.setRightOutage("Plumb", 0)
            DoorPanel.lastPanelRight = False
        End If
    End Sub

    ''' <summary>
    ''' Adds each non-empty LeftPanel entry going outward, copying its geometry into a new Shower
    ''' entry. The outermost entry gets the left wall outage.
    ''' </summary>
    Private Sub SetPanelsLeftOfDoor()
        ' Set Left Side Level Panels
        Dim ex As Integer = Shower.pDims.Length
        Dim kk As Integer
        For kk = 0 To UBound(LeftPanel)
            If LeftPanel(kk) Is Nothing Then Continue For
            If kk = 0 Then
                Shower.pDims(0).lastPanelLeft = False
                Shower.pDims(0).setLeftOutage("Plumb", "0")
            End If
            ' The first array panel sits next to the Fixed or Extra panel. That panel and the door
            ' are therefore marked as not the left end.
            If kk = 0 Then
                Shower.pDims(0).lastPanelLeft = False
                Shower.pDims(0).setLeftOutage("Plumb", "0")
                DoorPanel.lastPanelLeft = False
                DoorPanel.setLeftOutage("Plumb", "0")

                ' Which of the two is touched depends on the handle side and on whether an Extra
                ' panel exists. egFixed is always created by setFixed*OfDoor, which setPanels
                ' calls before this method.
                If ckHandleLeft.Checked And egExtra IsNot Nothing Then
                    egExtra.lastPanelLeft = False
                    egExtra.setLeftOutage("Plumb", "0")
                Else
                    egFixed.lastPanelLeft = False
                    egFixed.setLeftOutage("Plumb", "0")
                End If
            End If

            ex = addPanel_3D(Shower)
            Shower.pDims(ex) = New PanelDims(LeftPanel(kk).pType, LeftPanel(kk).pLocation)
            Shower.pDims(ex).pIndex = kk
            Shower.pDims(ex).pWidth = LeftPanel(kk).pWidth
            Shower.pDims(ex).levelL1 = LeftPanel(kk).levelL1
            Shower.pDims(ex).pSeat1 = LeftPanel(kk).pSeat1
            Shower.pDims(ex).levelL2 = LeftPanel(kk).levelL2
            Shower.pDims(ex).pRise1 = LeftPanel(kk).pRise1
            Shower.pDims(ex).plumbR1 = LeftPanel(kk).plumbR1
            Shower.pDims(ex).pAngle = LeftPanel(kk).pAngle
            Shower.pDims(ex).tAngle = LeftPanel(kk).tAngle
            Shower.pDims(ex).pHeight = LeftPanel(kk).pHeight
            Shower.pDims(ex).pHeight2 = LeftPanel(kk).pHeight2
            Shower.pDims(ex).uHeight = LeftPanel(kk).uHeight
            Shower.pDims(ex).pName = LeftPanel(kk).pName
            Shower.pDims(ex).pGlColor = LeftPanel(kk).pGlColor
            Shower.pDims(ex).pThick = EuroGGlassThickness(False)
            ' Treats the entry just before this one in Shower.pDims as the previous left panel. It
            ' then clears that entry's end flag, both there and in LeftPanel.
            If kk > 0 Then
                Shower.pDims(ex - 1).lastPanelLeft = False
                Shower.pDims(ex - 1).setLeftOutage("Plumb", "0")
                LeftPanel(kk - 1).lastPanelLeft = False
                LeftPanel(kk - 1).setLeftOutage("Plumb", "0")
            End If
            ' OrElse stops LeftPanel(kk + 1) from being read past the upper bound. A panel counts
            ' as the end when the next entry is missing.
            If kk = UBound(LeftPanel) OrElse LeftPanel(kk + 1) Is Nothing Then
                Shower.pDims(ex).lastPanelLeft = True
                Shower.pDims(ex).setLeftOutage(Me.lblLW.Text, Me.lblPlumbDistL.Text)
                LeftPanel(kk).lastPanelLeft = Shower.pDims(ex).lastPanelLeft
                LeftPanel(kk).setLeftOutage(Me.lblLW.Text, Me.lblPlumbDistL.Text)
            End If
            ' setClampsAndGlass later uses pi to find this panel's entry in Shower.pDims.
            LeftPanel(kk).pi = ex
            LeftPanel(kk).pIndex = Shower.pDims(ex).pIndex
            LeftPanel(kk).pThick = Shower.pDims(ex).pThick

            DrawPanelE(Shower, Shower.pDims(ex))
            If LeftPanel(kk).mTbars.mTbarSpan <> 0 Then AddTbar_3D(Shower, Shower.pDims(ex), LeftPanel(kk).mTbars)
        Next
    End Sub
End Class
