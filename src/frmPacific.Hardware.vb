' Places hinges, pivots and handle hardware on the shower's door panels and the fixed panels
' beside them, using the hardware options on the Pacific form. setHinges and setPivots both start
' with clearPanelHinges and skip placement when the door width or height box reads "0". For each
' door they then place hardware on the side HingeLocation returns. setHinges also hinges the
' neighbouring fixed panel on its door-facing edge, puts that hinge list on LeftPanel(0) or
' RightPanel(0) and rebuilds its glass object. The set* functions turn combo box text into hinge
' enum values.
Imports QE_Creator.m3dPanel
Imports QE_Creator.mPacific

Partial Public Class frmPacific
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' setHandle passes txtPS, txtPE, txtPB and txtTB, in that order, to AddHandle_3D as raw text.
    ''' </summary>
    Friend WithEvents txtPS As DimensionBox
    Friend WithEvents txtPE As DimensionBox
    Friend WithEvents txtTB As DimensionBox
    Friend WithEvents txtPB As DimensionBox
    Friend WithEvents ckHandleLeft As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' A txtDW text of "0" stops hinge, pivot and handle placement; txt3rd gives the middle hinge
    ''' height, and 0 means half the door glass height.
    ''' </summary>
    Friend WithEvents txtDW As DimensionBox
    Friend WithEvents txt3rd As DimensionBox

#Region "hardware input"
    ''' <summary>
    ''' Hinges go opposite the handle: checking handle-left gives iRight, otherwise iLeft.
    ''' </summary>
    Private Function HingeLocation() As m3dPanel.iLoc
        HingeLocation = IIf(ckHandleLeft.Checked, m3dPanel.iLoc.iRight, m3dPanel.iLoc.iLeft)
    End Function
    Private Sub setPivots()
        Dim i As Integer
        clearPanelHinges()
        ' With a door width or height of "0" the side panels keep only what clearPanelHinges set,
        ' and no pivots are added.
        If Me.txtDW.Text = "0" Or Me.txtDH.Text = "0" Then Exit Sub
        For i = 0 To UBound(Shower.Door)
            ' HingeLocation returns only iLeft or iRight, so exactly one of these two calls runs
            ' for each door.
            If HingeLocation() = m3dPanel.iLoc.iLeft Then setPivots(Shower.Door(i), m3dPanel.iLoc.iLeft)
            If HingeLocation() = m3dPanel.iLoc.iRight Then setPivots(Shower.Door(i), m3dPanel.iLoc.iRight)
            Shower.Door(i).mHingeLocation = HingeLocation()
        Next
    End Sub

    Private Sub setPivots(ByRef p As PanelDims, ByVal location As iLoc)
        Dim fab As String = lblFab.Text
        ' Only the fab label text chooses this value: "E" gives 1.75, and any other text, empty
        ' included, gives 2.1875.
        Dim glassThick As Single = IIf(fab = "E", 1.75, 2.1875)

        If noDoor Or HngType = HingeTypes.None Then Exit Sub

        ' Each door panel gets two pivots, one on the bottom edge and one on the top edge; other
        ' panel types get none.
        If isDoorPanel(p.pType) Then
            AddPivot_3D(Shower, p, location, PanelEdges.BtmEdge, glassThick, fab)
            AddPivot_3D(Shower, p, location, PanelEdges.TopEdge, glassThick, fab)
        End If
    End Sub

    ''' <summary>
    ''' Clear all the hinges on any panel, leaving only the glass object. Add it to the glass panel instead
    ''' </summary>
    Private Sub clearPanelHinges()
        ' Each side display panel takes the hinge list of the shower's first panel on that side
        ' and has its glass object rebuilt; a Nothing display panel is skipped.
        If LeftPanel(0) IsNot Nothing Then
            LeftPanel(0).mHinges = Shower.LeftOfDoor(0).mHinges
            SetPacificGlassObject(LeftPanel(0))
        End If

        If RightPanel(0) IsNot Nothing Then
            RightPanel(0).mHinges = Shower.RightOfDoor(0).mHinges
            SetPacificGlassObject(RightPanel(0))
        End If
    End Sub
    Private Sub setHinges()
        Dim i As Integer
        clearPanelHinges()
        ' Unlike setPivots, this also stops when noDoor is set.
        If Me.txtDW.Text = "0" Or Me.txtDH.Text = "0" Or noDoor Then Exit Sub

        For i = 0 To UBound(Shower.Door)
            If HingeLocation() = m3dPanel.iLoc.iLeft Then setHinges(Shower.Door(i), m3dPanel.iLoc.iLeft)
            If HingeLocation() = m3dPanel.iLoc.iRight Then setHinges(Shower.Door(i), m3dPanel.iLoc.iRight)
            Shower.Door(i).mHingeLocation = HingeLocation()
        Next

        ' Only the fixed panel on the hinge side is hinged, on its edge facing the door: a
        ' left-hinged door hinges LeftOfDoor(0) on its right edge. UBound > -1 means at least one
        ' panel exists.
        If HingeLocation() = iLoc.iLeft And UBound(Shower.LeftOfDoor) > -1 Then
            setHinges(Shower.LeftOfDoor(0), m3dPanel.iLoc.iRight)

            ' The display panel gets the new hinge list only after setHinges has placed hinges on
            ' the model panel.
            LeftPanel(0).mHinges = Shower.LeftOfDoor(0).mHinges
            Shower.LeftOfDoor(0).mHingeLocation = m3dPanel.iLoc.iRight

            SetPacificGlassObject(LeftPanel(0))
        End If

        If HingeLocation() = iLoc.iRight And UBound(Shower.RightOfDoor) > -1 Then
            setHinges(Shower.RightOfDoor(0), m3dPanel.iLoc.iLeft)

            RightPanel(0).mHinges = Shower.RightOfDoor(0).mHinges
            Shower.RightOfDoor(0).mHingeLocation = m3dPanel.iLoc.iLeft

            SetPacificGlassObject(RightPanel(0))
        End If
    End Sub
    Private Sub setHinges(ByRef p As PanelDims, ByVal location As iLoc)
        Dim fab As String = lblFab.Text

        If noDoor Or HngType = HingeTypes.None Then Exit Sub

        If isDoorPanel(p.pType) Then
            ' And binds tighter than Or, so a door whose hinge-side neighbour is not a buttress
            ' always gets the bottom hinge. Next to a buttress, the buttress rise must be at least
            ' 3.5 below or at least 5 above HngEdgeBtm: with HngEdgeBtm 10, a rise of 6 or 15
            ' places it, but 8 does not.
            If location = iLoc.iLeft And Not isButtressPanel(p.NextTypeLeft) Or location = iLoc.iRight And Not isButtressPanel(p.NextTypeRight) Then
                AddHinge_3D(Shower, p, location, PanelEdges.BtmEdge, HngEdgeBtm, fab)
            ElseIf location = iLoc.iLeft And isButtressPanel(p.NextTypeLeft) And p.NextRiseLeft <= HngEdgeBtm - 3.5 Then
                AddHinge_3D(Shower, p, location, PanelEdges.BtmEdge, HngEdgeBtm, fab)
            ElseIf location = iLoc.iLeft And isButtressPanel(p.NextTypeLeft) And p.NextRiseLeft >= HngEdgeBtm + 5 Then
                AddHinge_3D(Shower, p, location, PanelEdges.BtmEdge, HngEdgeBtm, fab)
            ElseIf location = iLoc.iRight And isButtressPanel(p.NextTypeRight) And p.NextRiseRight <= HngEdgeBtm - 3.5 Then
                AddHinge_3D(Shower, p, location, PanelEdges.BtmEdge, HngEdgeBtm, fab)
            ElseIf location = iLoc.iRight And isButtressPanel(p.NextTypeRight) And p.NextRiseRight >= HngEdgeBtm + 5 Then
                AddHinge_3D(Shower, p, location, PanelEdges.BtmEdge, HngEdgeBtm, fab)
            End If

            If HngCount = 3 Then
                ' Clearing the tooltip first removes any earlier clearance warning before this
                ' door is checked again.
                ToolTip1.SetToolTip(Me.ck3Hinge, "")
                ' A txt3rd of 0 gives RoundUp16 of half the door glass height, so a panel height
                ' of 75 gives RoundUp16(37.5); any other value is used as entered.
                Dim middle As Double = IIf(txt3rd.Text = 0, RoundUp16(DoorPanel.glassLite.panel.panelheight / 2), txt3rd.Text)
                ' Next to a buttress, the middle hinge needs 3 of clearance from the buttress rise
                ' on either side. With middle 36, a rise of 34 is neither at least 39 nor at most
                ' 33, so no hinge is placed and the tooltip reports a gap of 2.
                If location = iLoc.iLeft And Not isButtressPanel(p.NextTypeLeft) Or location = iLoc.iRight And Not isButtressPanel(p.NextTypeRight) Then
                    AddHinge_3D(Shower, p, location, PanelEdges.BtmEdge, middle, fab)
                ElseIf location = iLoc.iLeft And isButtressPanel(p.NextTypeLeft) And p.NextRiseLeft >= middle + 3 Then
                    AddHinge_3D(Shower, p, location, PanelEdges.BtmEdge, middle, fab)
                ElseIf location = iLoc.iRight And isButtressPanel(p.NextTypeRight) And p.NextRiseRight >= middle + 3 Then
                    AddHinge_3D(Shower, p, location, PanelEdges.BtmEdge, middle, fab)
                ElseIf location = iLoc.iLeft And isButtressPanel(p.NextTypeLeft) And p.NextRiseLeft <= middle - 3 Then
                    AddHinge_3D(Shower, p, location, PanelEdges.BtmEdge, middle, fab)
                ElseIf location = iLoc.iRight And isButtressPanel(p.NextTypeRight) And p.NextRiseRight <= middle - 3 Then
                    AddHinge_3D(Shower, p, location, PanelEdges.BtmEdge, middle, fab)
                Else
                    ' If building the warning throws, the exception is discarded and the top hinge
                    ' is still placed.
                    Try
                        Dim mid As Single = middle
                        Dim closer As Single
                        If location = iLoc.iLeft Then closer = p.NextRiseLeft Else closer = p.NextRiseRight
                        Dim diff As Single = Math.Abs(closer - mid)
                        ToolTip1.SetToolTip(ck3Hinge, "3rd hinge " & diff & " from buttress edge. 3"" is closest allowed")
                    Catch ex As Exception

                    End Try
                End If
            End If

            ' Door panels always get a top hinge at HngEdgeTop.
            AddHinge_3D(Shower, p, location, PanelEdges.TopEdge, HngEdgeTop, fab)
        Else
            ' On a fixed panel that is not a buttress, the bottom and middle hinges use the same
            ' heights as on the door, with no clearance checks.
            If Not isButtressPanel(p.pType) Then
                AddHinge_3D(Shower, p, location, PanelEdges.BtmEdge, HngEdgeBtm, fab)
                If HngCount = 3 Then
                    Dim middle As Double = IIf(txt3rd.Text = 0, RoundUp16(DoorPanel.glassLite.panel.panelheight / 2), txt3rd.Text)
                    AddHinge_3D(Shower, p, location, PanelEdges.BtmEdge, middle, fab)
                End If
            Else
                ' On a buttress panel, heights are measured from its rise. With HngEdgeBtm 10 and
                ' pRise1 4, the test 4 <= 6.5 passes and the hinge goes at 6.
                If p.pRise1 <= HngEdgeBtm - 3.5 Then AddHinge_3D(Shower, p, location, PanelEdges.BtmEdge, HngEdgeBtm - p.pRise1, fab)
                If HngCount = 3 Then
                    Dim middle As Double = IIf(txt3rd.Text = 0, RoundUp16(DoorPanel.glassLite.panel.panelheight / 2), txt3rd.Text)
                    ' The middle hinge goes at middle - pRise1, and only when the rise is at least
                    ' 3 below it.
                    If p.pRise1 <= middle - 3 Then AddHinge_3D(Shower, p, location, PanelEdges.BtmEdge, middle - p.pRise1, fab)
                End If
            End If
            ' The top hinge is shifted by the door panel's uHeight minus its DoorHeight. With
            ' uHeight 78, DoorHeight 76 and HngEdgeTop 7, it goes at 9.
            AddHinge_3D(Shower, p, location, PanelEdges.TopEdge, DoorPanel.uHeight - DoorPanel.DoorHeight + HngEdgeTop, Me.lblFab.Text)
        End If
    End Sub
    Private Sub setHandle(ByVal p As PanelDims, ByVal location As iLoc)
        If Me.txtDW.Text = "0" Or Me.txtDH.Text = "0" Then Exit Sub
        If noDoor Then Exit Sub
        ' Handle combo indexes 1 and 7 set the mirror flag.
        Dim mirror As Boolean = (cmbHandle.SelectedIndex = 1 Or cmbHandle.SelectedIndex = 7)

        ' The four placement values go in as text; only the hole combo goes through Decm first.
        m3dPanel.AddHandle_3D(Shower, p, location, txtPS.Text, txtPE.Text, txtPB.Text, txtTB.Text, Decm(cmbHole.Text), mirror)
    End Sub

    ''' <summary>
    ''' Returns the glass thickness for a panel position. All_38 and All_12 apply to every panel;
    ''' the other settings depend on the panel and the handle side.
    ''' </summary>
    Private Function readCmbOptionGL(pnl As iLoc) As Single
        If GlassThick = UnitGL.All_38 Then Return 0.375
        If GlassThick = UnitGL.All_12 Then Return 0.5

        If pnl = iLoc.iDoorLeft Or pnl = iLoc.iDoorRight Or pnl = iLoc.iTransom Then
            If GlassThick = UnitGL.Door_38 Then Return 0.375
            ' Doors and transoms get 0.375 under Door_38 or Pnl_12; any other setting falls
            ' through to 0.
            If GlassThick = UnitGL.Pnl_12 Then Return 0.375
        ElseIf pnl = iLoc.iLeft Then
            If GlassThick = UnitGL.Door_38 Then Return 0.5
            ' Under Pnl_12 with the handle on the left, hinges go right, so the left panel gets
            ' 0.375 and the right panel 0.5. With the handle on the right these are swapped.
            If GlassThick = UnitGL.Pnl_12 AndAlso ckHandleLeft.Checked Then Return 0.375
            Return 0.5
        ElseIf pnl = iLoc.iRight Then
            If GlassThick = UnitGL.Door_38 Then Return 0.5
            If GlassThick = UnitGL.Pnl_12 AndAlso ckHandleLeft.Checked Then Return 0.5
            Return 0.375
        End If

        ' Any other panel position returns 0.
        Return 0
    End Function

    Private Function setType() As HingeTypes
        ' Any text other than exactly "Standard" gives HeavyDutyHinge.
        Return IIf(cmbStdHeavy.Text = "Standard", HingeTypes.DeluxeHinge, HingeTypes.HeavyDutyHinge)
    End Function
    Private Function setFace() As HingeFaces
        ' Any model text containing "Beveled" gives Beveled; everything else gives Squared.
        Return IIf(InStr(cmbHngPivModel.Text, "Beveled") > 0, HingeFaces.Beveled, HingeFaces.Squared)
    End Function
    Private Function setBack() As HingeBacks
        ' Tests run in order and the first match wins; "H Back" and "Full" both give Full_P. If
        ' nothing matches, the function returns the enum's default value.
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
        ' The first model name found in the combo text wins. Text with none of these names returns
        ' the enum's default value.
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

#End Region
End Class
