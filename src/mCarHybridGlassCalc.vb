' Works out cut glass sizes for the door and side panels of a hybrid shower unit and builds a
' drawing object for each glass lite. SetCarHybridGlassObject gives a panel a watermark bitmap and
' sends it, by panel type and location, to the door, left or right builder. Each builder fills a
' cDraw object, draws it on the bitmap and stores it in the lite. Module-level fields carry state
' between the steps: the Read*Miters routines set miter angles and corner kinds, the Apply*Deducts
' routines read them and write the g* sizes, and the builders read those sizes, so for one panel
' they must run in that order. The deduction amounts come from curb, top, bottom and door options
' kept in other modules.
Partial Module mCarHybridGlassCalc
   ''' <summary>
   ''' Miter angles in degrees for the two vertical edges of the current side panel. ReadLeftMiters
   ''' or ReadRightMiters sets them, caps them at 45 and negates them when the matching panel's
   ''' pAngle is negative; 0 means unmitered. On the left side rMiter holds this panel's own
   ''' door-side edge and lMiter the edge it shares with the next panel. On the right side the roles
   ''' are reversed.
   ''' </summary>
   Dim lMiter As Single
   Dim rMiter As Single
   ''' <summary>
   ''' Corner kinds written as a side effect of the *MiterConvert functions: a DoorSide call sets
   ''' lCorner and a FarSide call sets rCorner. Apply*Deducts reads them to decide overlap
   ''' adjustments.
   ''' </summary>
   Dim lCorner As corner
   Dim rCorner As corner
   ''' <summary>
   ''' Sizes and level outages for the panel being processed, written by ApplyDoorDeducts or
   ''' Apply*Deducts and read when the drawing object is filled. They are shared, so each panel
   ''' overwrites the values of the panel before it.
   ''' </summary>
   Dim gWidth As Single
   Dim gHeight As Single
   Dim gRise1 As Single
   Dim gSeat1 As Single
   Dim gSeat2 As Single
   Dim glevel1 As Single
   Dim glevel2 As Single
   Dim glevel3 As Single
   ''' <summary>
   ''' How a panel edge meets its neighbour. Apply*Deducts acts on over and butt only when that
   ''' edge's miter is 0 and its post angle is exactly 90.
   ''' </summary>
   Public Enum corner
      noMiter
      mitered
      over
      butt
   End Enum
   ''' <summary>
   ''' Picks which edge a miter conversion is for, and with it which corner field (lCorner or
   ''' rCorner) gets written.
   ''' </summary>
   Public Enum miterEdge
      DoorSide
      FarSide
   End Enum

   ''' <summary>
   ''' A new glsLite is attached to d before building, so any lite the panel already had is
   ''' replaced. A null d does nothing.
   ''' </summary>
   Public Sub SetCarHybridGlassObject(ByVal d As m3dPanel.PanelDims)
      If d Is Nothing Then Exit Sub
      d.glassLite = New mShowerUnit.glsLite
      SetCarHybridGlassObject(d.glassLite, d)
   End Sub
   Public Sub SetCarHybridGlassObject(ByVal mp As mShowerUnit.glsLite, ByVal d As m3dPanel.PanelDims)
      ' The panel is drawn onto the watermark resource image, and the Graphics is disposed at End
      ' Using. A panel that is not a door and is neither left nor right keeps the bitmap but gets
      ' no panel object.
      mp.bmp = My.Resources.QEwatermark
      Using grf As Graphics = Graphics.FromImage(mp.bmp)
      ' The door test comes first, so a door panel never reaches the side builders, whatever its
      ' pLocation.
      If m3dPanel.isDoorPanel(d.pType) Then
         SetCarHybridDoorObject(grf, mp, d)
      ElseIf d.pLocation = m3dPanel.iLoc.iLeft Then
         SetLeftObject(grf, mp, d)
      ElseIf d.pLocation = m3dPanel.iLoc.iRight Then
         SetRightObject(grf, mp, d)
      End If
      End Using
   End Sub
   ''' <summary>
   ''' Returns the first hinge's location when there are hinges. Otherwise, for a door, it returns
   ''' the edge opposite the handle, e.g. handle on LeftEdge gives RightEdge. If neither case
   ''' applies, Return Nothing yields the enum's zero value.
   ''' </summary>
   Private Function thisHingeLoc(ByVal d As m3dPanel.PanelDims) As mShowerUnit.PanelEdges
      If m3dPanel.isDoorPanel(d.pType) Then
         If d.mHinges.Length > 0 Then
            Return d.mHinges(0).mHingeLocation
         ElseIf d.mHandles.mHandleLocation = mShowerUnit.PanelEdges.LeftEdge Then
            Return mShowerUnit.PanelEdges.RightEdge
         ElseIf d.mHandles.mHandleLocation = mShowerUnit.PanelEdges.RightEdge Then
            Return mShowerUnit.PanelEdges.LeftEdge
         End If
      Else
         If d.mHinges.Length > 0 Then
            Return d.mHinges(0).mHingeLocation
         End If
      End If
      Return Nothing
   End Function
   Public Sub SetCarHybridDoorObject(ByVal grf As Graphics, ByVal mp As mShowerUnit.glsLite, ByVal d As m3dPanel.PanelDims)
      Dim dr As New cDrawHingeDoor
      ' ApplyDoorDeducts sets gWidth and gHeight, which feed PanelWidth, PanelHeight and the
      ' middle hinge position below, so this call must stay ahead of them.
      ApplyDoorDeducts(d)
      dr.DoorType = cDrawHingeDoor.doorTypes.Caribbean
      dr.branch = mGlobal.branch
      dr.norrevo = mPacific.optNORREVO
      dr.Quantity = 1
      dr.GlassThick = mShowerUnit.Frac(d.pThick)
      dr.GlassColor = d.pGlColor
      dr.EdgeWork = mShowerUnit.edgeWork.Polished
      dr.HingeLocation = thisHingeLoc(d)
      dr.PanelWidth = gWidth
      dr.PanelHeight = gHeight
      dr.FabStockDoor = d.FabDoor
      ' flip keeps its default value unless the hinge location is door-right or door-left.
      Dim flip As mShowerUnit.PanelEdges
      If d.mHingeLocation = m3dPanel.iLoc.iDoorRight Then
         flip = mShowerUnit.PanelEdges.RightEdge
         ' With jamb mount, only plumb outages beyond a quarter either way reach the door: 0.375
         ' is passed, 0.125 is not. Wall mount passes any nonzero outage. Apply*Deducts takes a
         ' small negative jamb outage (from -0.25 up to 0) off the width of the first side panel
         ' instead.
         If mShowerUnit.dblVOutage(d.plumbRW) > 0.25 And mCaribbean.CarDoorOpt = mCaribbean.CarDoorOpts.JambMount Then dr.PlumbR = mShowerUnit.dblVOutage(d.plumbRW)
         If mShowerUnit.dblVOutage(d.plumbRW) < -0.25 And mCaribbean.CarDoorOpt = mCaribbean.CarDoorOpts.JambMount Then dr.PlumbR = mShowerUnit.dblVOutage(d.plumbRW)
         If Not mShowerUnit.dblVOutage(d.plumbRW) = 0 And mCaribbean.CarDoorOpt = mCaribbean.CarDoorOpts.WallMount Then dr.PlumbR = mShowerUnit.dblVOutage(d.plumbRW)
      End If
      If d.mHingeLocation = m3dPanel.iLoc.iDoorLeft Then
         flip = mShowerUnit.PanelEdges.LeftEdge
         If mShowerUnit.dblVOutage(d.plumbLW) > 0.25 And mCaribbean.CarDoorOpt = mCaribbean.CarDoorOpts.JambMount Then dr.PlumbL = mShowerUnit.dblVOutage(d.plumbLW)
         If mShowerUnit.dblVOutage(d.plumbLW) < -0.25 And mCaribbean.CarDoorOpt = mCaribbean.CarDoorOpts.JambMount Then dr.PlumbL = mShowerUnit.dblVOutage(d.plumbLW)
         If Not mShowerUnit.dblVOutage(d.plumbLW) = 0 And mCaribbean.CarDoorOpt = mCaribbean.CarDoorOpts.WallMount Then dr.PlumbL = mShowerUnit.dblVOutage(d.plumbLW)
      End If
      ' Top and bottom hinges sit 8 from their edges. With Car3Hinges a middle hinge is measured
      ' from the bottom at half of gHeight, passed through RoundUp16.
      dr.AddHingeFab(mShowerUnit.HingeTypes.Caribbean, flip, mShowerUnit.PanelEdges.TopEdge, 8, mShowerUnit.cutoutDetails.CAR_MM)
      If mCaribbean.Car3Hinges Then dr.AddHingeFab(mShowerUnit.HingeTypes.Caribbean, flip, mShowerUnit.PanelEdges.BtmEdge, mShowerUnit.RoundUp16(gHeight / 2), mShowerUnit.cutoutDetails.CAR_MM)
      dr.AddHingeFab(mShowerUnit.HingeTypes.Caribbean, flip, mShowerUnit.PanelEdges.BtmEdge, 8, mShowerUnit.cutoutDetails.CAR_MM)
      DoorHandle(dr, d)
      ' After drawing, the door's StockDoor result is copied to mPacific.StockDoor, and the door
      ' object becomes the lite's panel.
      dr.DrawPanel(grf, 1)
      mPacific.StockDoor = dr.StockDoor
      mp.panel = dr
   End Sub

   ''' <summary>
   ''' Width taken off the side panel at index 0, next to the door: 1.0625 for jamb mount, 0.4375
   ''' for wall mount, 0 for any other option.
   ''' </summary>
   Public Function panelDeductForDoor() As Single
      Dim res As Single
      If mCaribbean.CarDoorOpt = mCaribbean.CarDoorOpts.JambMount Then
         res = 1.0625
      ElseIf mCaribbean.CarDoorOpt = mCaribbean.CarDoorOpts.WallMount Then
         res = 0.4375
      End If
      Return res
   End Function
   ''' <summary>
   ''' A 0.4375 base plus the curb allowance: Lip gives 0.6875, Full gives 1.625, and any other curb
   ''' option leaves 0.4375.
   ''' </summary>
   Public Function doorBottomDeduct() As Single
      Dim res As Single = 0.4375
      If mAtlantic.AtlCurbOpt = mAtlantic.AtlCurbOpts.Lip Then res += 0.25
      If mAtlantic.AtlCurbOpt = mAtlantic.AtlCurbOpts.Full Then res += 1.1875
      Return res
   End Function

   Public Function doorTopDeduct(ByVal doorHt As Double, ByVal unitHt As Double) As Single
      '1.625 for full doors gets out of having to know special cases
      Dim res As Single = 0
      ' The Double values are compared exactly, so a door even slightly shorter than the unit gets
      ' no top deduct. So does any top style other than Header.
      If doorHt = unitHt Then
         If mPacific.atTop = m3dPanel.PanelStyles.Header Then res = 1.625
      End If
      Return res
   End Function
   Public Function doorTopDeduct(ByVal d As m3dPanel.PanelDims) As Single
      Return doorTopDeduct(d.DoorHeight, d.uHeight)
   End Function
   ''' <summary>
   ''' Example: no curb option and a full-height door under a header give 0.4375 + 1.625 = 2.0625.
   ''' </summary>
   Public Function doorHeightDeduct(ByVal doorHt As Double, ByVal unitHt As Double) As Single
      Return doorBottomDeduct + doorTopDeduct(doorHt, unitHt)
   End Function
   Public Function doorHeightDeduct(ByVal d As m3dPanel.PanelDims) As Single
      Return doorBottomDeduct + doorTopDeduct(d)
   End Function
   Private Sub ApplyDoorDeducts(ByVal d As m3dPanel.PanelDims)
      Dim depthDeduct As Single = 0
      ' depthDeduct is 0, so gWidth is the panel width unchanged.
      gWidth = d.pWidth - depthDeduct
      ' Example: a full-height door of pHeight 80 under a header, with no curb option, gives
      ' gHeight 80 - 2.0625 = 77.9375.
      gHeight = d.pHeight - doorHeightDeduct(d)
      ' Only a right-hinged door has the level outage of levelL1 added to its height.
      If d.mHingeLocation = m3dPanel.iLoc.iDoorRight Then gHeight += mShowerUnit.dblHOutage(d.levelL1)
   End Sub

   ''' <summary>
   ''' A Full curb takes precedence over every bottom style. The other styles use fraction strings
   ''' from mPacific converted by Decm, and an unlisted style gives 0.
   ''' </summary>
   Public Function panelthresholdDeduct() As Single
      If mAtlantic.AtlCurbOpt = mAtlantic.AtlCurbOpts.Full Then
         Return mShowerUnit.Decm("1/2")
      ElseIf mPacific.atBtm = m3dPanel.PanelStyles.Clamp Then
         Return mShowerUnit.Decm(mPacific.dedBCL)
      ElseIf mPacific.atBtm = m3dPanel.PanelStyles.Clip Then
         Return mShowerUnit.Decm(mPacific.dedBCP)
      ElseIf mPacific.atBtm = m3dPanel.PanelStyles.Hi Then
         Return mShowerUnit.Decm(mPacific.dedBHI)
      ElseIf mPacific.atBtm = m3dPanel.PanelStyles.Low Then
         Return mShowerUnit.Decm(mPacific.dedBLO)
      ElseIf mPacific.atBtm = m3dPanel.PanelStyles.none Then
         Return mShowerUnit.Decm(mPacific.dedBNO)
      Else
         Return 0
      End If
   End Function
   ''' <summary>
   ''' Header uses a fixed "1/2" through Decm, while Clamp, Clip and Hi use mPacific settings. Any
   ''' other top style leaves res at 0.
   ''' </summary>
   Public Function panelTopDeduct() As Single
      Dim res As Single
      If mPacific.atTop = m3dPanel.PanelStyles.Header Then
         res = mShowerUnit.Decm("1/2")
      ElseIf mPacific.atTop = m3dPanel.PanelStyles.Clamp Then
         res = mShowerUnit.Decm(mPacific.dedTCL)
      ElseIf mPacific.atTop = m3dPanel.PanelStyles.Clip Then
         res = mShowerUnit.Decm(mPacific.dedTCP)
      ElseIf mPacific.atTop = m3dPanel.PanelStyles.Hi Then
         res = mShowerUnit.Decm(mPacific.dedTHI)
      End If
      Return res
   End Function
   ''' <summary>
   ''' isDoubleNotch is tested before isNotchPanel, so it wins if both are true. pan is declared As
   ''' Object, so its properties are bound at run time and a misspelt property fails only when that
   ''' branch runs. The values come from the g* fields, so the deducts for this panel must already
   ''' have been applied.
   ''' </summary>
   Public Sub SetLeftObject(ByVal grf As Graphics, ByVal mp As mShowerUnit.glsLite, ByVal d As m3dPanel.PanelDims)
      Dim pan As Object
      If m3dPanel.isDoubleNotch(d.pType) Then
         pan = New cDrawLeftDbl
         SetLeftPanelCommon(pan, d)

         pan.Seat1 = d.pSeat1
         pan.Seat1 = gSeat1
         pan.Seat2 = d.pSeat2
         pan.Seat2 = gSeat2
         pan.Rise1 = gRise1
         pan.Rise2 = d.pRise2
         pan.LevelSeat1 = mShowerUnit.dblHOutage(d.levelL2)
         pan.LevelSeat2 = mShowerUnit.dblHOutage(d.levelL3)
         pan.PlumbRise1 = mShowerUnit.dblVOutage(d.plumbR1)
         pan.PlumbRise2 = mShowerUnit.dblVOutage(d.plumbR2)
      ElseIf m3dPanel.isNotchPanel(d.pType) Then

         pan = New cDrawLeftNch
         SetLeftPanelCommon(pan, d)

         pan.Seat1 = gSeat1
         pan.Rise1 = gRise1

         pan.LevelSeat1 = glevel2
         pan.PlumbRise1 = mShowerUnit.dblVOutage(d.plumbR1)
         ' Buttress notch panels use the second rise and its plumb outage. This matches
         ' ApplyLeftDeducts, which shifts seat and level values one step for buttress panels and
         ' does not set gRise1 for them.
         If m3dPanel.isButtressPanel(d.pType) Then '!!!one of 4 places that inline/buttress are combined.
            pan.Rise1 = d.pRise2
            pan.PlumbRise1 = mShowerUnit.dblVOutage(d.plumbR2)
         End If
      Else
         pan = New cDrawLeftPnl
         SetLeftPanelCommon(pan, d)

         ' Plain panels get a taper: the lower value is plumbLD less the bottom deduct, and the
         ' upper value is plumbLS as given.
         pan.TaperHl = d.plumbLD - mPacificGlassCalculation.panelBottomDeduct
         pan.TaperTl = d.plumbLS
      End If
      pan.DrawPanel(grf)
      mp.panel = pan
   End Sub
   ''' <summary>
   ''' Both miters are reset to 0 first. The door-side edge comes from this panel's own sMiter, and
   ''' the far edge from the next panel's sMiter, but only when a next panel exists. Example: a next
   ''' panel with pAngle -135 and "Split Between Panels" gives (180-135)/2 = 22.5, which becomes
   ''' -22.5.
   ''' </summary>
   Private Sub ReadLeftMiters(ByVal d As m3dPanel.PanelDims)
      Dim index As Integer = d.pIndex
      lMiter = 0
      rMiter = 0
      Dim post1 As Single
      Dim post2 As Single
      post1 = Math.Abs(d.pAngle)
      rMiter = LeftMiterConvert(index, post1, mCarHybridGlassCalc.miterEdge.DoorSide)
      ' Example: "Fully Miter This Panel" on a 90-degree post converts to 90 and is capped here at
      ' 45.
      If rMiter > 45 Then rMiter = 45
      If mPacific.LeftPanel(index).pAngle < 0 Then rMiter *= -1
      If index < UBound(mPacific.LeftPanel) AndAlso mPacific.LeftPanel(index + 1) IsNot Nothing Then
         post2 = Math.Abs(mPacific.LeftPanel(index + 1).pAngle)
         lMiter = LeftMiterConvert(index + 1, post2, miterEdge.FarSide)
         If lMiter > 45 Then lMiter = 45
         If mPacific.LeftPanel(index + 1).pAngle < 0 Then lMiter *= -1
      End If
   End Sub

   ''' <summary>
   ''' Maps the sMiter text to a corner kind and a divisor for the bend 180 - post. Texts that
   ''' return 0 set only the corner. "Split Between Panels" halves the bend, and a full miter gives
   ''' the whole bend to one panel. On the far side, "Fully Miter Prev Panel" gives this panel the
   ''' full angle and "Fully Miter This Panel" gives it none, the reverse of the door side. Any
   ''' exception returns the default 0.
   ''' </summary>
   Private Function LeftMiterConvert(ByVal index As Integer, ByVal post As Single, ByVal side As mCarHybridGlassCalc.miterEdge) As Single
      Try
         Dim div As Integer
         If side = mCarHybridGlassCalc.miterEdge.DoorSide Then
            If mPacific.LeftPanel(index).sMiter = "" Then
               lCorner = mCarHybridGlassCalc.corner.noMiter
               Return 0
            ElseIf mPacific.LeftPanel(index).sMiter = "No Miter Front Over" Then
               lCorner = mCarHybridGlassCalc.corner.butt
               Return 0
            ElseIf mPacific.LeftPanel(index).sMiter = "No Miter Front Butt" Then
               lCorner = mCarHybridGlassCalc.corner.over
               Return 0
            ElseIf mPacific.LeftPanel(index).sMiter = "Split Between Panels" Then
               lCorner = mCarHybridGlassCalc.corner.mitered
               div = 2
            End If
            ' This If is separate from the chain above; the strings it tests never match there, so
            ' at most one branch sets div.
            If mPacific.LeftPanel(index).sMiter = "Fully Miter Prev Panel" Then
               lCorner = mCarHybridGlassCalc.corner.noMiter
               Return 0
            ElseIf mPacific.LeftPanel(index).sMiter = "Fully Miter This Panel" Then
               lCorner = mCarHybridGlassCalc.corner.mitered
               div = 1
            End If
         ElseIf side = mCarHybridGlassCalc.miterEdge.FarSide Then
            If mPacific.LeftPanel(index).sMiter = "" Then
               rCorner = mCarHybridGlassCalc.corner.noMiter
               Return 0
            ElseIf mPacific.LeftPanel(index).sMiter = "No Miter Front Over" Then
               rCorner = mCarHybridGlassCalc.corner.over
               Return 0
            ElseIf mPacific.LeftPanel(index).sMiter = "No Miter Front Butt" Then
               rCorner = mCarHybridGlassCalc.corner.butt
               Return 0
            ElseIf mPacific.LeftPanel(index).sMiter = "Split Between Panels" Then
               rCorner = mCarHybridGlassCalc.corner.mitered
               div = 2
            End If
            If mPacific.LeftPanel(index).sMiter = "Fully Miter Prev Panel" Then
               rCorner = mCarHybridGlassCalc.corner.mitered
               div = 1
            ElseIf mPacific.LeftPanel(index).sMiter = "Fully Miter This Panel" Then
               rCorner = mCarHybridGlassCalc.corner.noMiter
               Return 0
            End If
         End If
         ' Example: post 150 gives 15 when split (div 2) and 30 when fully mitered (div 1).
         Return (180 - post) / div
      Catch ex As Exception

      End Try
   End Function

   ''' <summary>
   ''' Reads lMiter, rMiter, lCorner and rCorner left by ReadLeftMiters, so that routine must run
   ''' first for the same d. Writes every g* size used to fill the left drawing object.
   ''' </summary>
   Private Sub ApplyLeftDeducts(ByVal d As m3dPanel.PanelDims)
      Dim index As Integer = d.pIndex
      Dim post1, post2 As Single
      Dim wallDeduct As Single = 0
      Dim thresholdDeduct As Single = 0
      Dim bottomDeduct As Single = 0
      Dim diffDeduct As Single = 0
      Dim topDeduct As Single = 0
      Dim overLap As Single = 0
      Dim miterBack As Single = 0
      ' isThick is true only for a thickness of exactly 0.5, and it selects the values from
      ' Overlap and miterAdd.
      Dim isThick As Boolean = d.pThick = 0.5

      post1 = Math.Abs(d.pAngle)
      If index < UBound(mPacific.LeftPanel) AndAlso mPacific.LeftPanel(index + 1) IsNot Nothing Then post2 = Math.Abs(mPacific.LeftPanel(index + 1).pAngle)

      ' Picks the wall deduct in this order: the last panel with HDGTW clamps uses dedWHD, and any
      ' other last panel uses the wall deduct. A level panel before an inline buttress uses the
      ' bottom deduct, and one before a buttress uses the wall deduct. OrElse keeps the next slot
      ' from being read when index is 2.
      If d.lastPanelLeft AndAlso (index = 2 OrElse mPacific.LeftPanel(index + 1) Is Nothing) AndAlso mShowerUnit.hasHDGTWclampsL(index) Then
         wallDeduct = mShowerUnit.Decm(mPacific.dedWHD)
      ElseIf d.lastPanelLeft AndAlso (index = 2 OrElse mPacific.LeftPanel(index + 1) Is Nothing) Then
         wallDeduct = mPacificGlassCalculation.panelWallDeduct
      ElseIf m3dPanel.isLevelPanel(d.pType) AndAlso mGlobal.nextPanelIsButtressInline(d) Then
         wallDeduct = mPacificGlassCalculation.panelBottomDeduct
      ElseIf m3dPanel.isLevelPanel(d.pType) AndAlso mGlobal.nextPanelIsButtress(d) Then
         wallDeduct = mPacificGlassCalculation.panelWallDeduct
      End If

      ' Inside deduction: miterBack collects the door-side edge and overLap the far edge. A square
      ' over corner adds one overlap, a butt corner removes one, and a mitered edge adds miterAdd.
      ' The index = 2 branch adjusts only the door-side edge.
      If index < UBound(mPacific.LeftPanel) And Not mPacific.dedOutside Then
         If rMiter = 0 AndAlso post1 = 90 AndAlso lCorner = mCarHybridGlassCalc.corner.over Then
            miterBack += mPacificGlassCalculation.Overlap(isThick)
         End If
         If rMiter = 0 AndAlso post1 = 90 AndAlso lCorner = mCarHybridGlassCalc.corner.butt Then
            miterBack -= mPacificGlassCalculation.Overlap(isThick)
         End If

         If rMiter <> 0 Then miterBack += mPacificGlassCalculation.miterAdd(rMiter, isThick)

         If lMiter = 0 AndAlso post2 = 90 AndAlso rCorner = mCarHybridGlassCalc.corner.over Then
            overLap += mPacificGlassCalculation.Overlap(isThick)
         End If
         If lMiter = 0 AndAlso post2 = 90 AndAlso rCorner = mCarHybridGlassCalc.corner.butt Then
            overLap -= mPacificGlassCalculation.Overlap(isThick)
         End If

         If lMiter <> 0 Then overLap += mPacificGlassCalculation.miterAdd(lMiter, isThick)
      ElseIf index = 2 And Not mPacific.dedOutside Then
         If rMiter = 0 AndAlso post1 = 90 AndAlso lCorner = mCarHybridGlassCalc.corner.over Then
            miterBack += mPacificGlassCalculation.Overlap(isThick)
         End If
         If rMiter = 0 AndAlso post1 = 90 AndAlso lCorner = mCarHybridGlassCalc.corner.butt Then
            miterBack -= mPacificGlassCalculation.Overlap(isThick)
         End If
         If rMiter <> 0 Then miterBack += mPacificGlassCalculation.miterAdd(rMiter, isThick)
      End If
      ' Outside deduction counts only butt corners, each removing twice the overlap: with overlap
      ' O, miterBack becomes -2O. Over corners and mitered edges change nothing here.
      If index < UBound(mPacific.LeftPanel) And mPacific.dedOutside Then
         If rMiter = 0 AndAlso post1 = 90 AndAlso lCorner = mCarHybridGlassCalc.corner.butt Then
            miterBack -= mPacificGlassCalculation.Overlap(isThick) * 2
         End If
         If lMiter = 0 AndAlso post2 = 90 AndAlso rCorner = mCarHybridGlassCalc.corner.butt Then
            overLap -= mPacificGlassCalculation.Overlap(isThick) * 2
         End If
      ElseIf index = 2 And mPacific.dedOutside Then
         If rMiter = 0 AndAlso post1 = 90 AndAlso lCorner = mCarHybridGlassCalc.corner.butt Then
            miterBack -= mPacificGlassCalculation.Overlap(isThick) * 2
         End If
      End If

      thresholdDeduct = panelthresholdDeduct()
      bottomDeduct = mPacificGlassCalculation.panelBottomDeduct
      ' Example: a threshold deduct of 0.5 and a bottom deduct of 0.25 give diffDeduct 0.25, so a
      ' pRise1 of 10 becomes gRise1 9.75.
      diffDeduct = panelthresholdDeduct() - mPacificGlassCalculation.panelBottomDeduct


      topDeduct = panelTopDeduct()
      ' Buttress panels take their width from the first seat and gSeat1 from the second, with
      ' levels shifted to L2 and L3. gRise1, gSeat2 and glevel3 are not written in this branch.
      If m3dPanel.isButtressPanel(d.pType) Then
         '!!!there are 4 routines where inline/buttress are combined
         gWidth = d.pSeat1
         gSeat1 = d.pSeat2
         glevel1 = mShowerUnit.dblHOutage(d.levelL2)
         glevel2 = mShowerUnit.dblHOutage(d.levelL3)
      Else
         gWidth = d.pWidth
         gRise1 = d.pRise1 - diffDeduct
         gSeat1 = d.pSeat1
         gSeat2 = d.pSeat2
         glevel1 = mShowerUnit.dblHOutage(d.levelL1)
         glevel2 = mShowerUnit.dblHOutage(d.levelL2)
         glevel3 = mShowerUnit.dblHOutage(d.levelL3)
      End If
      ' For notch panels, the door-side miterBack goes on the overall width, while the far-side
      ' overLap and wallDeduct go on the seat. The bottom deduct comes off the width and is added
      ' back to the seat. Example: pWidth 36, seat 12, bottom 0.25, wall 0.25, no miters give
      ' width 35.75 and seat 12.
      If m3dPanel.isDoubleNotch(d.pType) Then
         gWidth = miterBack + gWidth - bottomDeduct
         gSeat2 = gSeat2 + overLap + bottomDeduct - wallDeduct
      ElseIf m3dPanel.isNotchPanel(d.pType) Then
         gWidth = miterBack + gWidth - bottomDeduct
         gSeat1 = gSeat1 + overLap + bottomDeduct - wallDeduct
      Else
         ' Plain panels take every adjustment on the width. Example: pWidth 30, overLap 0.5,
         ' wallDeduct 0.25 give 30.25.
         gWidth = overLap + gWidth + miterBack - wallDeduct
      End If
      If d.pName = "Half Panel - Inline" And mGlobal.prevPanelIsFullHeightInline(d) Then
         gWidth += bottomDeduct
      End If
      ' The panel at index 0 sits beside the door and loses panelDeductForDoor. With no door, a
      ' trapped unit with a Hi wall style loses the clip overlap instead.
      If index = 0 And Not mPacific.noDoor Then
         gWidth -= panelDeductForDoor()
      ElseIf d.pIndex = 0 And mPacific.noDoor And mPacific.trapped And mPacific.atWall = m3dPanel.PanelStyles.Hi Then
         gWidth -= 0.6875 'clip overlap
      End If
      ' A small negative jamb-mount plumb outage on the door's right wall, not passed to the door,
      ' narrows this panel instead: -0.125 takes 0.125 off gWidth.
      If d.pIndex = 0 And mShowerUnit.dblVOutage(mPacific.DoorPanel.plumbRW) < 0 And mShowerUnit.dblVOutage(mPacific.DoorPanel.plumbRW) >= -0.25 Then
         If mCaribbean.CarDoorOpt = mCaribbean.CarDoorOpts.JambMount Then gWidth += mShowerUnit.dblVOutage(mPacific.DoorPanel.plumbRW)
      End If
      ' Buttress panels deduct the plain bottom deduct, and other panels the threshold deduct,
      ' e.g. pHeight 72 - 0.5 - 0.5 = 71.
      If m3dPanel.isButtressPanel(d.pType) Then
         gHeight = d.pHeight - bottomDeduct - topDeduct
      Else
         gHeight = d.pHeight - thresholdDeduct - topDeduct
      End If
   End Sub
   ''' <summary>
   ''' Mirrors SetLeftObject with the right-hand drawing classes and the right taper values plumbRD
   ''' and plumbRS.
   ''' </summary>
   Public Sub SetRightObject(ByVal grf As Graphics, ByVal mp As mShowerUnit.glsLite, ByVal d As m3dPanel.PanelDims)
      Dim pan As Object
      If m3dPanel.isDoubleNotch(d.pType) Then
         pan = New cDrawRightDbl
         SetRightPanelCommon(pan, d)
         pan.Seat1 = d.pSeat1
         pan.Seat1 = gSeat1
         pan.Seat2 = d.pSeat2
         pan.Seat2 = gSeat2
         pan.Rise1 = gRise1
         pan.Rise2 = d.pRise2
         pan.LevelSeat1 = mShowerUnit.dblHOutage(d.levelL2)
         pan.LevelSeat2 = mShowerUnit.dblHOutage(d.levelL3)
         pan.PlumbRise1 = mShowerUnit.dblVOutage(d.plumbR1)
         pan.PlumbRise2 = mShowerUnit.dblVOutage(d.plumbR2)
      ElseIf m3dPanel.isNotchPanel(d.pType) Then
         pan = New cDrawRightNch
         SetRightPanelCommon(pan, d)
         pan.Seat1 = gSeat1
         pan.Rise1 = gRise1
         pan.LevelSeat1 = glevel2
         pan.PlumbRise1 = mShowerUnit.dblVOutage(d.plumbR1)
         ' As on the left, buttress notch panels take the second rise and plumb outage, since
         ' ApplyRightDeducts does not set gRise1 for them.
         If m3dPanel.isButtressPanel(d.pType) Then '!!!one of 4 places that inline/buttress are combined.
            pan.Rise1 = d.pRise2
            pan.PlumbRise1 = mShowerUnit.dblVOutage(d.plumbR2)
         End If
      Else
         pan = New cDrawRightPnl
         SetRightPanelCommon(pan, d)

         pan.TaperHR = d.plumbRD - mPacificGlassCalculation.panelBottomDeduct
         pan.TaperTR = d.plumbRS
      End If
      pan.DrawPanel(grf)
      mp.panel = pan
   End Sub

   ''' <summary>
   ''' Mirrors ReadLeftMiters, but here the door-side edge goes to lMiter and the next panel's edge
   ''' to rMiter. The same 45 cap and sign flip apply.
   ''' </summary>
   Private Sub ReadRightMiters(ByVal d As m3dPanel.PanelDims)
      Dim index As Integer = d.pIndex
      lMiter = 0
      rMiter = 0
      Dim post1, post2 As Single
      post1 = Math.Abs(d.pAngle)
      lMiter = RightMiterConvert(index, post1, mCarHybridGlassCalc.miterEdge.DoorSide)
      If lMiter > 45 Then lMiter = 45
      If mPacific.RightPanel(index).pAngle < 0 Then lMiter *= -1
      If index < UBound(mPacific.RightPanel) AndAlso mPacific.RightPanel(index + 1) IsNot Nothing Then
         post2 = Math.Abs(mPacific.RightPanel(index + 1).pAngle)
         rMiter = RightMiterConvert(index + 1, post2, mCarHybridGlassCalc.miterEdge.FarSide)
         If rMiter > 45 Then rMiter = 45
         If mPacific.RightPanel(index + 1).pAngle < 0 Then rMiter *= -1
      End If
   End Sub
   ''' <summary>
   ''' Same text-to-corner mapping as LeftMiterConvert, reading RightPanel entries. DoorSide still
   ''' writes lCorner and FarSide rCorner.
   ''' </summary>
   Private Function RightMiterConvert(ByVal index As Integer, ByVal post As Single, ByVal side As mCarHybridGlassCalc.miterEdge) As Single
      Try
         Dim div As Integer
         If side = mCarHybridGlassCalc.miterEdge.DoorSide Then
            If mPacific.RightPanel(index).sMiter = "" Then
               lCorner = mCarHybridGlassCalc.corner.noMiter
               Return 0
            ElseIf mPacific.RightPanel(index).sMiter = "No Miter Front Over" Then
               lCorner = mCarHybridGlassCalc.corner.butt
               Return 0
            ElseIf mPacific.RightPanel(index).sMiter = "No Miter Front Butt" Then
               lCorner = mCarHybridGlassCalc.corner.over
               Return 0
            ElseIf mPacific.RightPanel(index).sMiter = "Split Between Panels" Then
               lCorner = mCarHybridGlassCalc.corner.mitered
               div = 2
            End If
            If mPacific.RightPanel(index).sMiter = "Fully Miter Prev Panel" Then
               lCorner = mCarHybridGlassCalc.corner.noMiter
               Return 0
            ElseIf mPacific.RightPanel(index).sMiter = "Fully Miter This Panel" Then
               lCorner = mCarHybridGlassCalc.corner.mitered
               div = 1
            End If
         ElseIf side = mCarHybridGlassCalc.miterEdge.FarSide Then
            If mPacific.RightPanel(index).sMiter = "" Then
               rCorner = mCarHybridGlassCalc.corner.noMiter
               Return 0
            ElseIf mPacific.RightPanel(index).sMiter = "No Miter Front Over" Then
               rCorner = mCarHybridGlassCalc.corner.over
               Return 0
            ElseIf mPacific.RightPanel(index).sMiter = "No Miter Front Butt" Then
               rCorner = mCarHybridGlassCalc.corner.butt
               Return 0
            ElseIf mPacific.RightPanel(index).sMiter = "Split Between Panels" Then
               rCorner = mCarHybridGlassCalc.corner.mitered
               div = 2
            End If
            If mPacific.RightPanel(index).sMiter = "Fully Miter Prev Panel" Then
               rCorner = mCarHybridGlassCalc.corner.mitered
               div = 1
            ElseIf mPacific.RightPanel(index).sMiter = "Fully Miter This Panel" Then
               rCorner = mCarHybridGlassCalc.corner.noMiter
               Return 0
            End If
         End If
         Return (180 - post) / div
      Catch ex As Exception

      End Try
   End Function

   ''' <summary>
   ''' Mirrors ApplyLeftDeducts with the miter roles swapped: lMiter pairs with lCorner on the door
   ''' side, and rMiter with rCorner on the next-panel side. ReadRightMiters must run first.
   ''' </summary>
   Private Sub ApplyRightDeducts(ByVal d As m3dPanel.PanelDims)
      Dim index As Integer = d.pIndex
      Dim post1, post2 As Single
      Dim wallDeduct As Single = 0
      Dim thresholdDeduct, bottomDeduct, diffDeduct, topDeduct As Single
      Dim overLap As Single = 0
      Dim miterBack As Single = 0
      Dim isThick As Boolean = d.pThick = 0.5

      post1 = Math.Abs(d.pAngle)
      If index < UBound(mPacific.RightPanel) AndAlso mPacific.RightPanel(index + 1) IsNot Nothing Then post2 = Math.Abs(mPacific.RightPanel(index + 1).pAngle)

      If d.lastPanelRight AndAlso (index = 2 OrElse mPacific.RightPanel(index + 1) Is Nothing) AndAlso mShowerUnit.hasHDGTWclampsR(index) Then
         wallDeduct = mShowerUnit.Decm(mPacific.dedWHD)
      ElseIf d.lastPanelRight AndAlso (index = 2 OrElse mPacific.RightPanel(index + 1) Is Nothing) Then
         wallDeduct = mPacificGlassCalculation.panelWallDeduct
      ElseIf m3dPanel.isLevelPanel(d.pType) AndAlso mGlobal.nextPanelIsButtressInline(d) Then
         wallDeduct = mPacificGlassCalculation.panelBottomDeduct
      ElseIf m3dPanel.isLevelPanel(d.pType) AndAlso mGlobal.nextPanelIsButtress(d) Then
         wallDeduct = mPacificGlassCalculation.panelWallDeduct
      End If

      ' Inside deduction: a square over corner adds one overlap and a butt corner removes one.
      ' Mitered edges add miterAdd, and the index = 2 branch adjusts only the door-side edge.
      If index < UBound(mPacific.RightPanel) And Not mPacific.dedOutside Then
         If lMiter = 0 AndAlso post1 = 90 AndAlso lCorner = mCarHybridGlassCalc.corner.over Then
            miterBack += mPacificGlassCalculation.Overlap(isThick)
         End If
         If lMiter = 0 AndAlso post1 = 90 AndAlso lCorner = mCarHybridGlassCalc.corner.butt Then
            miterBack -= mPacificGlassCalculation.Overlap(isThick)
         End If
         If lMiter <> 0 Then miterBack += mPacificGlassCalculation.miterAdd(lMiter, isThick)

         If rMiter = 0 AndAlso post2 = 90 AndAlso rCorner = mCarHybridGlassCalc.corner.over Then
            overLap += mPacificGlassCalculation.Overlap(isThick)
         End If
         If rMiter = 0 AndAlso post2 = 90 AndAlso rCorner = mCarHybridGlassCalc.corner.butt Then
            overLap -= mPacificGlassCalculation.Overlap(isThick)
         End If
         If rMiter <> 0 Then overLap += mPacificGlassCalculation.miterAdd(rMiter, isThick)
      ElseIf index = 2 And Not mPacific.dedOutside Then
         If lMiter = 0 AndAlso post1 = 90 AndAlso lCorner = mCarHybridGlassCalc.corner.over Then
            miterBack += mPacificGlassCalculation.Overlap(isThick)
         End If
         If lMiter = 0 AndAlso post1 = 90 AndAlso lCorner = mCarHybridGlassCalc.corner.butt Then
            miterBack -= mPacificGlassCalculation.Overlap(isThick)
         End If
         If lMiter <> 0 Then miterBack += mPacificGlassCalculation.miterAdd(lMiter, isThick)
      End If
      ' Outside deduction removes twice the overlap for each square butt corner and nothing else.
      If index < UBound(mPacific.RightPanel) And mPacific.dedOutside Then
         If lMiter = 0 AndAlso post1 = 90 AndAlso lCorner = mCarHybridGlassCalc.corner.butt Then
            miterBack -= mPacificGlassCalculation.Overlap(isThick) * 2
         End If
         If rMiter = 0 AndAlso post2 = 90 AndAlso rCorner = mCarHybridGlassCalc.corner.butt Then
            overLap -= mPacificGlassCalculation.Overlap(isThick) * 2
         End If
      ElseIf index = 2 And mPacific.dedOutside Then
         If lMiter = 0 AndAlso post1 = 90 AndAlso lCorner = mCarHybridGlassCalc.corner.butt Then
            miterBack -= mPacificGlassCalculation.Overlap(isThick) * 2
         End If
      End If

      thresholdDeduct = panelthresholdDeduct()
      bottomDeduct = mPacificGlassCalculation.panelBottomDeduct
      diffDeduct = panelthresholdDeduct() - mPacificGlassCalculation.panelBottomDeduct

      topDeduct = panelTopDeduct()
      If m3dPanel.isButtressPanel(d.pType) Then
         '  !!!there are 4 routines where inline/buttress are combined
         gWidth = d.pSeat1
         gSeat1 = d.pSeat2
         glevel1 = mShowerUnit.dblHOutage(d.levelL2)
         glevel2 = mShowerUnit.dblHOutage(d.levelL3)
      Else
         gWidth = d.pWidth
         gRise1 = d.pRise1 - diffDeduct
         gSeat1 = d.pSeat1
         gSeat2 = d.pSeat2
         glevel1 = mShowerUnit.dblHOutage(d.levelL1)
         glevel2 = mShowerUnit.dblHOutage(d.levelL2)
         glevel3 = mShowerUnit.dblHOutage(d.levelL3)
      End If
      ' Same split as the left side: the door-side miterBack goes on the width, and the far-side
      ' overLap and wall deduct go on the seat of notch panels.
      If m3dPanel.isDoubleNotch(d.pType) Then
         gWidth = miterBack + gWidth - bottomDeduct
         gSeat2 = gSeat2 + overLap + bottomDeduct - wallDeduct
      ElseIf m3dPanel.isNotchPanel(d.pType) Then
         gWidth = miterBack + gWidth - bottomDeduct
         gSeat1 = gSeat1 + overLap + bottomDeduct - wallDeduct
      Else
         gWidth = miterBack + gWidth + overLap - wallDeduct
      End If
      If d.pName = "Half Panel - Inline" And mGlobal.prevPanelIsFullHeightInline(d) Then gWidth += bottomDeduct
      ' Same index 0 rules as the left side: the door deduct when a door exists, otherwise the
      ' clip overlap for a trapped unit with a Hi wall.
      If Not mPacific.noDoor And d.pIndex = 0 Then gWidth -= panelDeductForDoor()
      If d.pIndex = 0 And mPacific.noDoor And mPacific.trapped And mPacific.atWall = m3dPanel.PanelStyles.Hi Then
         gWidth -= 0.6875 'clip overlap
      End If
      ' Uses the door's left-wall plumb outage, the side this panel meets. Example: -0.25 under
      ' jamb mount takes 0.25 off gWidth.
      If d.pIndex = 0 And mShowerUnit.dblVOutage(mPacific.DoorPanel.plumbLW) < 0 And mShowerUnit.dblVOutage(mPacific.DoorPanel.plumbLW) >= -0.25 Then
         If mCaribbean.CarDoorOpt = mCaribbean.CarDoorOpts.JambMount Then gWidth += mShowerUnit.dblVOutage(mPacific.DoorPanel.plumbLW)
      End If
      ' Buttress panels use the bottom deduct and the rest the threshold deduct, both less the top
      ' deduct.
      If m3dPanel.isButtressPanel(d.pType) Then
         gHeight = d.pHeight - bottomDeduct - topDeduct
      Else
         gHeight = d.pHeight - thresholdDeduct - topDeduct
      End If
   End Sub
End Module
