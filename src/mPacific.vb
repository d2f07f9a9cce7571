''' <summary>
''' Holds the shared state for one shower unit and the rules that turn it into panel hardware.
''' Public fields carry the user's options, deduction fractions, clamp spacing limits and hinge
''' cutout strings; HeavyReset sets most of them back, and the enums name the choices. LeftPanel and
''' RightPanel hold up to three panels per side, and most methods read them together with DoorPanel
''' and m3dPanel.Shower, pairing slot 0 with the door's hinge or handle edge. Clamps are built by
''' addAutoClamps, which empties a panel's hardware and then adds top, wall, bottom and transom
''' clamps, or by addManualClamps, which copies the hardware still kept after the EraseManualClamps
''' methods mark mismatches as delete and cleanHardware drops them. The remaining functions answer
''' hinge, glass and clamp questions, and reviewDuplicateClamps reports clamps that overlap or sit
''' too near an edge.
''' </summary>
Public Module mPacific
    ''' <summary>
    ''' Unit count, set back to 1 by HeavyReset.
    ''' </summary>
    Public UnitQty As Integer = 1
    '****** Define and extend logic of 3dPanel dimensions Class
    Public BP_Panel(2) As PanelDims
    ''' <summary>
    ''' Side panels in three slots each, 0 to 2, with Nothing in an empty slot. Slot 0 is the panel
    ''' that the hinge, handle and transom checks pair with the door, and index + 1 is read as the
    ''' next panel along the same side. cleanHardware and the EraseManualClamps loops walk LeftPanel
    ''' and RightPanel with one shared index, so both arrays must keep the same size.
    ''' </summary>
    Public LeftPanel(2) As PanelDims
    Public RightPanel(2) As PanelDims
    ''' <summary>
    ''' Nothing when no door panel is set; DoorOpening then falls back to the first
    ''' m3dPanel.Shower.pDims entry if that entry is typed Door.
    ''' </summary>
    Public DoorPanel As PanelDims
    Public TransPanel As PanelDims
    Public NS_Parts(,) As Object
    ''' <summary>
    ''' Hinge catalogue read by lookupHingeInfo. Column 0 is the part text, 2 and 3 are matched
    ''' against the hinge/pivot and standard/heavy combo boxes, 1 and 4 against the two halves of
    ''' the model combo, and 5 against the back plate. Columns 7 to 10 feed the default and
    ''' alternate cutout text, and 13 to 19 carry X flags read by readHingeColors.
    ''' </summary>
    Public hinges(,) As String
    ''' <summary>
    ''' Both are cleared and then set again by each lookupHingeInfo call, for the catalogue row it
    ''' picks.
    ''' </summary>
    Public hingeHasAlt As Boolean = False
    Public hingeHasAdj As Boolean = False
    Public Product As String
    ''' <summary>
    ''' Six comma-separated numbers, written back to this same text by HeavyReset together with the
    ''' m3dPanel.Camera reset.
    ''' </summary>
    Public CameraAngle As String = "0,0,4500,0,0,0"
    Public HngCount As Integer = 2
    Public StockDoor As Boolean
    Public doorHeight As String
    Public unitHeight As String
    Public frontOpening As String
    Public noDoor As Boolean = False
    ''' <summary>
    ''' When set, addManualClamps gives any non-GTG hardware on the inner edge of a slot-0 panel
    ''' (LeftEdge for a right panel, RightEdge for a left one) the standard GTW cutout.
    ''' </summary>
    Public trapped As Boolean = False
    ''' <summary>
    ''' threshold stops automatic bottom clamps on level and notched runs, and stops addManualClamps
    ''' from copying bottom-edge hardware onto panels that are not buttresses.
    ''' </summary>
    Public threshold As Boolean = False
    Public optNORREVO As Boolean = False
    ''' <summary>
    ''' Display names that translateHdColor and translateGlColor match as exact text. HeavyReset
    ''' sets the two colours, both top and glass options and both panel install options to empty
    ''' text, not back to the starting values shown here.
    ''' </summary>
    Public optHDColor As String = "Silver"
    Public optGLColor As String = "Clear"
    Public optOptionTop As String = "To Header"
    Public optOptionGL As String = "3/8 Unit"
    Public optTransom As Transom
    ''' <summary>
    ''' Finish style for each side of the unit. TopClampType, btmClampType and wallClampType derive
    ''' a hardware type from these, and the EraseManualClamps methods delete manual hardware that no
    ''' longer matches them.
    ''' </summary>
    Public atTop As m3dPanel.PanelStyles
    Public atBtm As m3dPanel.PanelStyles
    Public atWall As m3dPanel.PanelStyles
    Public optHingePivot As String = "Hinge"
    Public optStdHeavy As String = "Heavy Duty"
    Public optPanelInstallB As String = "Hi Channel"
    Public optPanelInstallW As String = "Hi Channel"
    Public DrType As DrTypes
    Public HngType As mShowerUnit.HingeTypes
    Public HngFace As mShowerUnit.HingeFaces
    Public HngBack As mShowerUnit.HingeBacks
    Public HngModel As mShowerUnit.HingeModels
    Public HngAdj As Boolean
    Public HngLoc As mShowerUnit.PanelEdges
    ''' <summary>
    ''' customerSuppliedHandle returns True for the four cust members of DrHandle.
    ''' </summary>
    Public optHandle As DrHandle = DrHandle.Cpull_8
    ''' <summary>
    ''' Handle side; doorStrikesWall and doorStrikesFullHeightInline look only at slot 0 on this
    ''' side.
    ''' </summary>
    Public optHandleLocation As m3dPanel.iLoc
    Public optHandlePosition As HandlePositions = HandlePositions.System
    ''' <summary>
    ''' Handle positions are kept as text, like the deduction values further down.
    ''' </summary>
    Public optHandleEdge As String = "3"
    Public optHandleBottom As String = "36"
    Public optHandleHole As String = "7/16"
    Public optDetentHinge As Boolean = False
    Public optCompressClip As Boolean = False
    Public optExcludeHinge As Boolean = False
    Public optCustDoor As Boolean = False
    Public optCustHinge As Boolean = False
    Public optCustChannel As Boolean = False
    Public optAltClamps As Boolean = False
    Public optGTG180 As GTG180Options = GTG180Options.Operable
    Public optStockDoortoTempering As Boolean = False
    Public overrideMounting As Boolean = False
    Public optSettingBlock As settingBlocks = settingBlocks.oneEighth
    Public optHingeSeal As sealOpt = sealOpt.noSeal
    Public optDoorStriker As sealOpt = sealOpt.noSeal
    Public optGlazedKD As String = "Complete Unit"
    Public optDoorSweep As String = "Include Sweep"
    Public optDoorDam As String = "No Door Dam"
    Public HeaderFab As hdrFab = hdrFab.Plus2Mitered
    Public ChannelFab As chanFab = chanFab.ExactCut
    Public GlassThick As UnitGL
    Public hingePart, hingeColors, hingeFab As String
    ''' <summary>
    ''' vClampEdge is the distance of each automatic wall clamp from the top and from the bottom. A
    ''' bottom wall clamp is added only when the panel's pHeight2 exceeds three times this value,
    ''' which is 24 with the default of 8.
    ''' </summary>
    Public HngEdgeTop As Single = 8
    Public HngEdgeBtm As Single = 8
    Public vClampEdge As Single = 8
    ''' <summary>
    ''' addAutoClamps runs the one-bottom routine when twoWallOneBtm is True and the two-bottom
    ''' routine otherwise. addTopClamps adds a second top clamp only when twoWallOneBtm is False.
    ''' </summary>
    Public twoWallOneBtm As Boolean = True
    Public twoWallTwoBtm As Boolean = False
    ''' <summary>
    ''' AutoClamps gates every automatic routine. The others each switch off one place: the top, the
    ''' bottom of a level run, the wall, or the seat of a buttress.
    ''' </summary>
    Public AutoClamps As Boolean = True
    Public AutoClampTop As Boolean = True
    Public AutoClampBtm As Boolean = True
    Public AutoClampWall As Boolean = True
    Public AutoClampSeat As Boolean = True
    ''' <summary>
    ''' Length thresholds for automatic clamps. A run longer than hClampMin1 gets a clamp stepped in
    ''' from an end, a run longer than hClampMin0 but not longer than hClampMin1 gets one centred
    ''' clamp, and a shorter run gets none. hClampMin2 and hClampMin3 pick the step in
    ''' ClampStepover.
    ''' </summary>
    Public hClampMin0 As Single = 3
    Public hClampMin1 As Single = 10
    Public hClampMin2 As Single = 24
    Public hClampMin3 As Single = 30
    ''' <summary>
    ''' Step distances returned by ClampStepover: hClampEdge1 below hClampMin2, hClampEdge2 from
    ''' hClampMin2 up to hClampMin3, and hClampEdge3 from hClampMin3 upward.
    ''' </summary>
    Public hClampEdge1 As Single = 3
    Public hClampEdge2 As Single = 4
    Public hClampEdge3 As Single = 6
    Public dedOutside As Boolean = False
    ''' <summary>
    ''' Deduction amounts are stored as fraction text, not numbers; dedBtm and dedBtmP are typed
    ''' Object.
    ''' </summary>
    Public dedHdr As String = "1 1/2"
    Public dedFB As String = "1/4"
    Public dedSB As String = "3/16"
    Public dedOB As String = "3/16"
    Public dedPV As String = "3/16"
    Public dedBtm As Object = "3/8"
    Public dedBtmP As Object = "7/16"
    Public dedStr As String = "3/16"
    Public dedTop As String = "3/16"
    Public dedFrn As String = "1/8"
    Public minOutage As String = "1/8"
    Public dedHS As String = "0"
    Public dedSL As String = "0"
    Public dedSW As String = "1/16"
    Public dedDD As String = "1/4"
    Public dedWCL As String = "1/16"
    Public dedWCP As String = "1/8"
    Public dedWHI As String = "5/16"
    Public dedWLO As String = "3/16"
    Public dedWNO As String = "1/16"
    Public dedWHD As String = "1/8"
    Public dedBCL As String = "1/16"
    Public dedBCP As String = "1/8"
    Public dedBHI As String = "5/16"
    Public dedBLO As String = "3/16"
    Public dedBNO As String = "1/16"
    Public dedTCL As String = "1/16"
    Public dedTCP As String = "1/8"
    Public dedTHI As String = "5/16"
    '****** Define and extend logic of hinge cutout parameters
    Public A_HD_SQ_DEEP As String = "1.6875, 0.5, 2.5, 1.9375, 3"
    ''' <summary>
    ''' Each cutout string holds five comma-separated numbers. isSquareCutout and isSideEarCutout
    ''' compare positions 0 to 4 of a string of this shape. SLOT is the only one with -1 in its last
    ''' two places.
    ''' </summary>
    Public B_HD_MM As String = "1.5625, 0.625, 2.75, 1.8125, 3"
    Public C_SD_MM_CRL As String = "1.5, 0.625, 2.25, 1.75, 2.5"
    Public D_SD_MM As String = "1.5, 0.75, 2.375, 1.75, 2.5625"
    Public E_SD_PV As String = "1.25, 0.5, 1.875, 1.5, 2.375"
    Public H_HD_PV As String = "1.4375, 0.75, 2.5, 1.8125, 3.25"
    Public K_SD_MM_DEEP As String = "1.6875, 0.75, 2.3125, 1.9375, 2.5625"
    Public M_HD_SQ As String = "1.5625, 0.5, 2.5, 1.8125, 3"
    Public R_HD_MM_DEEP As String = "1.6875, 0.625, 2.75, 1.9375, 3"
    Public B_HD_MM90 As String = "1.4375, 0.625, 2, 0, 0"
    Public D_SD_MM90 As String = "1.4375, 0.625, 2.25, 0, 0"
    Public Car_MM As String = "1.25, 0.625, 1.9375, 1.375, 2.25"
    Public GTW_U As String = "0.875, 0.75, 0, 0, 0.75"
    Public GTW_V As String = "1, 0.75, 0, 0, 1.5"
    Public GTW_O As String = "0.875, 0.75, 0, 0, 0"
    Public GTW_1O As String = "0.75, 0.75, 0, 0, 0"
    Public GTW_2O As String = "1.3125, 0.75, 2.25, 0, 0"
    Public GTW_MM As String = "1.3125, 0.75, 2.25, 1.5625, 2.5"
    Public GTG_135_M As String = "1.4375, 0.75, 0, 0, 0"
    Public GTG_90_M As String = "1.5, 0.875, 0, 0, 0"
    Public GTG_90_FACE As String = "1.625, 0.75, 0, 0, 0"
    Public GTG_90_RTN As String = "1.125, 0.75, 0, 0, 0"
    Public GTG_180 As String = "0.875, 0.75, 0, 0, 0.75"
    Public GTG_180F As String = "0.875, 0.75, 0, 0, 0"
    Public SLOT As String = "1.0625, 0.5625, 1.125, -1, -1"
    ''' <summary>
    ''' GTW_Standard and GTW_Offset are passed through setStdFab. The offset choice applies when
    ''' optGTW is Offset2x2_Wall or Offset2x2_Wall_Btm and the standard one applies otherwise,
    ''' except where the HD offset options select GTW_2O or GTW_1O directly.
    ''' </summary>
    Public optGTW As GTWOptions = GTWOptions.Standard
    Public GTW_Standard As GTWFabOptions = GTWFabOptions.UF
    Public GTW_Offset As GTWFabOptions = GTWFabOptions.O
    '****** Define  fabrication options
    'Standard GTW fabrication options
    Public Enum GTWFabOptions
        U
        V
        O
        UF
        UG
        UQ
        UN
        UO
        UP
        UL
        VI
        VJ
        O1
        O2
        SL
    End Enum
    ''' <summary>
    ''' customerSuppliedHandle treats custKnob, custPull, custTbar and custCombo as customer
    ''' supplied.
    ''' </summary>
    Public Enum DrHandle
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
        Combo_8_20
        Tbar_24
        Cpull_24
        custKnob
        custPull
        custTbar
        custCombo
        NoDoor
    End Enum
    ''' <summary>
    ''' The hinge checks below proceed only when DrType is Hinge. PivotGTW looks for Pivot.
    ''' </summary>
    Public Enum DrTypes
        Hinge
        Pivot
        Framed
        SemiFL
        NoFabPivot
    End Enum
    Public Enum GLKD
        Complete
        GlassOnly
        Hardware
    End Enum
    ''' <summary>
    ''' addManualClamps, addWallClamps and the automatic bottom routines read optGTW from these
    ''' values. The HD options pick fixed offset cutouts for wall clamps, both Offset2x2 values
    ''' switch wall clamps to GTW_Offset, and Offset2x2_Wall_Btm also switches bottom clamps.
    ''' </summary>
    Public Enum GTWOptions
        Standard
        Offset2x2_Wall
        HD_Offset2H
        HD_Offset2H_hngSideOnly
        HD_Offset1H
        HD_Offset1H_hngSideOnly
        Offset2x2_Wall_Btm
    End Enum
    ''' <summary>
    ''' optHandlePosition starts as System, and HeavyReset sets it back to System.
    ''' </summary>
    Public Enum HandlePositions
        System
        User
    End Enum
    Public Enum StdHvy
        Standard
        HeavyDuty
    End Enum
    Public Enum TopOpt
        Header
        Open
        Sleeve
        Soffit_UChan
        Soffit_Clamp
        Soffit_Clip
        Soffit_Zclip
    End Enum
    ''' <summary>
    ''' In AddTransomClamps, Operable and Fixed each shift the transom clamp height when the top
    ''' style is Header.
    ''' </summary>
    Public Enum Transom
        None
        Operable
        Fixed
    End Enum
    ''' <summary>
    ''' UnitGlass_toString gives the order text for each member.
    ''' </summary>
    Public Enum UnitGL
        All_38
        All_12
        Door_38
        Pnl_12
    End Enum
    Public Enum chanFab
        ExactCut
        Plus4SqCut
        StockLength
    End Enum
    Public Enum hdrFab
        ExactCut
        Plus2Mitered
        Plus6SqCut
        StockLength
    End Enum
    Public Enum pnlPref
        HiChan
        LoChan
        Clamp
        Clips
        None
    End Enum
    ''' <summary>
    ''' The 180 degree glass-to-glass clamps: fixed or operable (cutoutDetails GTG_180_Fixed or
    ''' GTG_180_Oper).
    ''' </summary>
    Public Enum GTG180Options
        Fixed
        Operable
    End Enum
    ''' <summary>
    ''' optSettingBlock starts at oneEighth, and HeavyReset restores that value.
    ''' </summary>
    Public Enum settingBlocks
        oneEighth
        oneQuarter
        None
    End Enum
    ''' <summary>
    ''' True only for the exact text Glass Only; optGlazedKD starts as Complete Unit.
    ''' </summary>
    Public Function glassOnly() As Boolean
        Return optGlazedKD = "Glass Only"
    End Function
    '- Method to translate selection to string
    Public Function UnitGlass_toString() As String
        ' A value outside UnitGL falls through to empty text.
        If GlassThick = UnitGL.All_38 Then Return "3/8"
        If GlassThick = UnitGL.All_12 Then Return "1/2"
        If GlassThick = UnitGL.Door_38 Then Return "3/8-D 1/2-P"
        If GlassThick = UnitGL.Pnl_12 Then Return "1/2-HP 3/8"
        Return ""
    End Function
    ''' <summary>
    ''' sealOpt_toString gives the order text for each member; optHingeSeal and optDoorStriker both
    ''' start at noSeal.
    ''' </summary>
    Public Enum sealOpt
        noSeal
        softLegSeal
        hardSeal
        removableFin
        halfByHalf
        metal_JMS
        HybridStrike
    End Enum
    '- Method to translate selection to string
    Public Function sealOpt_toString(selection As sealOpt) As String
        ' Each seal maps to its display text with the part code in parentheses. A value outside
        ' the enum gives empty text.
        If selection = sealOpt.noSeal Then Return "None"
        If selection = sealOpt.softLegSeal Then Return "3/8 Soft Leg Door Seal (M-P-SW38)"
        If selection = sealOpt.hardSeal Then Return "3/8 Poly Hard Jamb (M-P-38HJ)"
        If selection = sealOpt.removableFin Then Return "3/8 Poly Strike 180 Removable fin (M-P-38180SJ)"
        If selection = sealOpt.halfByHalf Then Return "L-Angle Striker 1/2 X 1/2 w/Tape (M-P-1/2X1/2-98)"
        If selection = sealOpt.metal_JMS Then Return "Metal Jamb Mount Striker w/Seal (V-JMHV-C)"
        If selection = sealOpt.HybridStrike Then Return "3/8 Hybrid Strike (M-P-HYBRIDSTRIKE)"
        Return ""
    End Function
    '- Method to set Standard Fabrication cutout
    Public Function setStdFab(std As GTWFabOptions) As mShowerUnit.cutoutDetails
        ' Every GTWFabOptions member has its own branch. Only an integer outside the enum reaches
        ' End Function, which returns the default cutoutDetails value 0. Example: GTW_Standard's
        ' starting value UF gives cutoutDetails.GTW_U_F.
        If std = GTWFabOptions.U Then
            Return mShowerUnit.cutoutDetails.GTW_U
        ElseIf std = GTWFabOptions.UF Then
            Return mShowerUnit.cutoutDetails.GTW_U_F
        ElseIf std = GTWFabOptions.UG Then
            Return mShowerUnit.cutoutDetails.GTW_U_G
        ElseIf std = GTWFabOptions.UQ Then
            Return mShowerUnit.cutoutDetails.GTW_U_Q
        ElseIf std = GTWFabOptions.UN Then
            Return mShowerUnit.cutoutDetails.GTW_U_N
        ElseIf std = GTWFabOptions.UO Then
            Return mShowerUnit.cutoutDetails.GTW_U_O
        ElseIf std = GTWFabOptions.UP Then
            Return mShowerUnit.cutoutDetails.GTW_U_P
        ElseIf std = GTWFabOptions.UL Then
            Return mShowerUnit.cutoutDetails.GTW_U_L
        ElseIf std = GTWFabOptions.V Then
            Return mShowerUnit.cutoutDetails.GTW_V
        ElseIf std = GTWFabOptions.VI Then
            Return mShowerUnit.cutoutDetails.GTW_V_I
        ElseIf std = GTWFabOptions.VJ Then
            Return mShowerUnit.cutoutDetails.GTW_V_J
        ElseIf std = GTWFabOptions.O Then
            Return mShowerUnit.cutoutDetails.GTW_O
        ElseIf std = GTWFabOptions.O1 Then
            Return mShowerUnit.cutoutDetails.GTW_1O
        ElseIf std = GTWFabOptions.O2 Then
            Return mShowerUnit.cutoutDetails.GTW_2O
        ElseIf std = GTWFabOptions.SL Then
            Return mShowerUnit.cutoutDetails.SLOT
        End If
    End Function
    '- Method to reset variables
    Public Sub HeavyReset()
        '- Module variables
        With m3dPanel.Camera
            ' The camera returns to the origin with no rotation. Z comes from the field of view as
            ' FOV * 9, so the viewing distance follows whatever FOV the camera already holds.
            .X = 0
            .Y = 0
            .rx = 0
            .ry = 0
            .rz = 0
            .Z = .FOV * 9
        End With
        ' A new tShower drops every panel dimension of the previous unit. The door, transom and
        ' side slots are cleared next, so the module fields also start empty.
        m3dPanel.Shower = New m3dPanel.tShower
        CameraAngle = "0,0,4500,0,0,0"
        branch = ""
        Product = "Pacific"
        UnitQty = 1
        DoorPanel = Nothing
        TransPanel = Nothing
        ' ReDim without Preserve gives each side three new slots, all Nothing.
        ReDim LeftPanel(2)
        ReDim RightPanel(2)
        unitBOM = Nothing
        hasMissingPart = False
        modifiedDescription = ""
        additionalNotes = ""
        '- Default Option
        HngCount = 2
        noDoor = False
        trapped = False
        threshold = False
        optNORREVO = False
        optHDColor = ""
        optGLColor = ""
        optOptionTop = ""
        optOptionGL = ""
        optHingePivot = "Hinge"
        optStdHeavy = "Heavy Duty"
        optPanelInstallB = ""
        optPanelInstallW = ""
        optTransom = Transom.None
        optHandle = DrHandle.Cpull_8
        optHandlePosition = HandlePositions.System
        optHandleEdge = "3"
        optHandleBottom = "36"
        optHandleHole = "7/16"
        optDetentHinge = False
        optCompressClip = False
        optExcludeHinge = False
        optCustDoor = False
        optStockDoortoTempering = False
        overrideMounting = False
        optGlazedKD = "Complete Unit"
        optHingeSeal = sealOpt.noSeal
        optDoorStriker = sealOpt.noSeal
        optDoorSweep = "Include Sweep"
        optDoorDam = "No Door Dam"
        HeaderFab = hdrFab.Plus2Mitered
        ChannelFab = chanFab.ExactCut
        HngEdgeTop = 8
        HngEdgeBtm = 8
        vClampEdge = 8
        twoWallOneBtm = True
        twoWallTwoBtm = False
        AutoClamps = True
        AutoClampTop = True
        AutoClampBtm = True
        AutoClampWall = True
        AutoClampSeat = True
        hClampMin0 = 3
        hClampMin1 = 10
        hClampMin2 = 24
        hClampMin3 = 30
        hClampEdge1 = 3
        hClampEdge2 = 4
        hClampEdge3 = 6
        dedOutside = False
        dedFB = "1/4"
        dedSB = "3/16"
        dedOB = "3/16"
        dedPV = "3/16"
        dedBtm = "3/8"
        dedBtmP = "7/16"
        dedStr = "3/16"
        dedTop = "1/8"
        dedHS = "0"
        dedSL = "0"
        dedSW = "1/16"
        dedDD = "1/4"
        dedWCL = "1/16"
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
        ' The hinge and glass cutout strings are written back to their starting text, so any
        ' values changed since start are discarded.
        A_HD_SQ_DEEP = "1.6875, 0.5, 2.5, 1.9375, 3"
        B_HD_MM = "1.5625, 0.625, 2.75, 1.8125, 3"
        C_SD_MM_CRL = "1.5, 0.625, 2.25, 1.75, 2.5"
        D_SD_MM = "1.5, 0.75, 2.375, 1.75, 2.5625"
        E_SD_PV = "1.25, 0.5, 1.875, 1.5, 2.375"
        H_HD_PV = "1.4375, 0.75, 2.5, 1.8125, 3.25"
        K_SD_MM_DEEP = "1.6875, 0.75, 2.3125, 1.9375, 2.5625"
        M_HD_SQ = "1.5625, 0.5, 2.5, 1.8125, 3"
        R_HD_MM_DEEP = "1.6875, 0.625, 2.75, 1.9375, 3"
        GTW_U = "0.875, 0.75, 0, 0, 0.75"
        GTW_V = "1, 0.75, 0, 0, 1.5"
        GTW_O = "0.875, 0.75, 0, 0, 0"
        GTW_1O = "0.75, 0.75, 0, 0, 0"
        GTW_2O = "1.3125, 0.75, 2.25, 0, 0"
        GTG_135_M = "1.4375, 0.75, 0, 0, 0"
        GTG_90_M = "1.5, 0.875, 0, 0, 0"
        GTG_90_FACE = "1.625, 0.75, 0, 0, 0"
        GTG_90_RTN = "1.125, 0.75, 0, 0, 0"
        GTG_180 = "0.875, 0.75, 0, 0, 0.75"
        GTG_180F = "0.875, 0.75, 0, 0, 0"
        SLOT = "1.0625, 0.5625, 1.125, -1, -1"
        optSettingBlock = settingBlocks.oneEighth
        optGTW = GTWOptions.Standard
        GTW_Standard = GTWFabOptions.UF
        GTW_Offset = GTWFabOptions.O
    End Sub
    '- Method to determine level opening
    Public Function LevelOpening(door As String) As Single
        ' Assigning Nothing to a Single gives 0, so the sum starts from zero.
        Dim width As Single = Nothing
        Try
            ' Panels are added outward from slot 0, and the loop stops at the first filled slot
            ' that isInline rejects; an empty slot is skipped without stopping. Example: left
            ' slots 24 inline and 12 angled, right slot 18 inline, and a door of 30 give 24 + 18 +
            ' 30 = 72.
            For i = 0 To UBound(LeftPanel)
                If Not LeftPanel(i) Is Nothing Then
                    If isInline(LeftPanel(i).pAngle) Then
                        width = width + LeftPanel(i).pWidth
                    Else
                        Exit For
                    End If
                End If
            Next
            For i = 0 To UBound(RightPanel)
                If Not RightPanel(i) Is Nothing Then
                    If isInline(RightPanel(i).pAngle) Then
                        width = width + RightPanel(i).pWidth
                    Else
                        Exit For
                    End If
                End If
            Next
            ' The door width arrives as text and is converted with dbl. Any exception in the block
            ' is caught, and the function then ends without a Return and gives 0.
            Return width + dbl(door)
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Same inline sum as the overload above, but the door part comes from DoorOpening instead of a
    ''' text argument.
    ''' </summary>
    Public Function LevelOpening() As Single
        Dim width As Single = Nothing
        Try
            For i = 0 To UBound(LeftPanel)
                If Not LeftPanel(i) Is Nothing Then
                    If isInline(LeftPanel(i).pAngle) Then
                        width = width + LeftPanel(i).pWidth
                    Else
                        Exit For
                    End If
                End If
            Next
            For i = 0 To UBound(RightPanel)
                If Not RightPanel(i) Is Nothing Then
                    If isInline(RightPanel(i).pAngle) Then
                        width = width + RightPanel(i).pWidth
                    Else
                        Exit For
                    End If
                End If
            Next
            Return width + DoorOpening()
        Catch ex As Exception
        End Try
    End Function
    Public Function DoorOpening() As Single
        Dim width As Single = Nothing
        Try
            ' DoorPanel takes precedence. Without it, only a first pDims entry typed Door supplies
            ' a width; otherwise the width starts at 0.
            If Not DoorPanel Is Nothing Then
                width = DoorPanel.pWidth
            ElseIf Not m3dPanel.Shower.pDims(0) Is Nothing Then
                If m3dPanel.Shower.pDims(0).pType = m3dPanel.panelTypes.Door Then
                    width = m3dPanel.Shower.pDims(0).pWidth
                End If
            End If
            For i = 0 To m3dPanel.Shower.pDims.Length - 1
                ' Each Fixed or Extra panel adds its width less 2. Example: door 30 and a Fixed
                ' panel of 24 give 30 + 22 = 52. An empty pDims slot is skipped.
                If m3dPanel.Shower.pDims(i) Is Nothing Then Continue For
                If m3dPanel.Shower.pDims(i).pName = "Fixed" Then width = width + m3dPanel.Shower.pDims(i).pWidth - 2
                If m3dPanel.Shower.pDims(i).pName = "Extra" Then width = width + m3dPanel.Shower.pDims(i).pWidth - 2
            Next
            ' Any exception, such as pDims itself being Nothing, is caught, and the function ends
            ' giving 0.
            Return width
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Slot 0 always gives 0. Otherwise the search starts at idx - 1 and returns tAngle of the
    ''' first filled slot from there upward. If every such slot is empty, the function ends without
    ''' a Return and gives 0.
    ''' </summary>
    Public Function prevAngle(LorR As iLoc, idx As Integer) As Integer
        If idx = 0 Then
            Return 0
        ElseIf LorR = iLoc.iLeft Then
            For i = idx - 1 To UBound(LeftPanel)
                If Not LeftPanel(i) Is Nothing Then
                    Return LeftPanel(i).tAngle
                End If
            Next
        Else
            For i = idx - 1 To UBound(RightPanel)
                If Not RightPanel(i) Is Nothing Then
                    Return RightPanel(i).tAngle
                End If
            Next
        End If
    End Function
    ''' <summary>
    ''' Several names collapse to one colour; Dark Anodized and both spellings of Oil Rubbed Bronze
    ''' give ORB. Text with no match ends the function without a Return, giving the enum's default
    ''' value 0.
    ''' </summary>
    Public Function translateHdColor(c As String) As m3dPanel.pHdColor
        If c = "Silver" Then Return m3dPanel.pHdColor.SLV
        If c = "Polished Nickel" Then Return m3dPanel.pHdColor.PN
        If c = "Brushed Nickel" Then Return m3dPanel.pHdColor.BN
        If c = "Dark Anodized" Then Return m3dPanel.pHdColor.ORB
        If c = "Oil-Rubbed Bronze" Then Return m3dPanel.pHdColor.ORB
        If c = "Oil Rubbed Bronze" Then Return m3dPanel.pHdColor.ORB
        If c = "Matte Black" Then Return m3dPanel.pHdColor.MB
        If c = "Brushed Bronze" Then Return m3dPanel.pHdColor.BB
        If c = "Satin Brass" Then Return m3dPanel.pHdColor.SB
        If c = "Modern Gold" Then Return m3dPanel.pHdColor.MG
        If c = "Powder Coat" Then Return m3dPanel.pHdColor.PC
        If c = "PC Matte Black" Then Return m3dPanel.pHdColor.PCMB
        If c = "PC Brushed Bronze" Then Return m3dPanel.pHdColor.PCBB
        If c = "PC Satin Brass" Then Return m3dPanel.pHdColor.PCSB
        If c = "PC White" Then Return m3dPanel.pHdColor.PCWH
        If c = "PC Old World Copper" Then Return m3dPanel.pHdColor.PCOWC
    End Function
    ''' <summary>
    ''' Low Iron maps to LowE, three satin names map to Satin, and Aquatex shares Obscure. Text with
    ''' no match gives the enum's default value 0.
    ''' </summary>
    Public Function translateGlColor(c As String) As m3dPanel.pGlColor
        If c = "Clear" Then Return m3dPanel.pGlColor.Clear
        If c = "Low Iron" Then Return m3dPanel.pGlColor.LowE
        If c = "Rain" Then Return m3dPanel.pGlColor.Rain
        If c = "Satin" Then Return m3dPanel.pGlColor.Satin
        If c = "Acid/Satin Etched" Then Return m3dPanel.pGlColor.Satin
        If c = "Satin Etched" Then Return m3dPanel.pGlColor.Satin
        If c = "Clear Shower Guard" Then Return m3dPanel.pGlColor.ClearSG
        If c = "Low Iron Shower Guard" Then Return m3dPanel.pGlColor.LowE_SG
        If c = "Grey" Then Return m3dPanel.pGlColor.Grey
        If c = "Glue Chip" Then Return m3dPanel.pGlColor.GlueChip
        If c = "Droplets" Then Return m3dPanel.pGlColor.Droplets
        If c = "Satin Etched Low Iron" Then Return m3dPanel.pGlColor.SatinLowE
        If c = "Obscure" Then Return m3dPanel.pGlColor.Obscure
        If c = "Aquatex" Then Return m3dPanel.pGlColor.Obscure
        If c = "Pattern 62" Then Return m3dPanel.pGlColor.Pattern62
    End Function
    ''' <summary>
    ''' Rebuilds mHardware without Clamp or NoFab entries on the wall edge and without SleeveOverW
    ''' on the top edge; every other entry keeps its order. The wall edge is LeftEdge for a left
    ''' panel and RightEdge for a right panel. addWallClamps adds SleeveOverW entries of this same
    ''' kind.
    ''' </summary>
    Public Sub eraseWallClamps(thisPanel As m3dPanel.PanelDims)
        Dim isave(-1) As mShowerUnit.pnlHardwareParam
        Dim isaveIdx As Integer = -1
        ' A match takes the empty Then branch and is dropped; only the Else copies an entry. If
        ' mHardware is empty the loop does not run and the panel receives an empty array.
        For i = 0 To UBound(thisPanel.mHardware)
            If (thisPanel.pLocation = m3dPanel.iLoc.iLeft And thisPanel.mHardware(i).mHardwareLocation = mShowerUnit.PanelEdges.LeftEdge AndAlso
                    (thisPanel.mHardware(i).mHardwareType = mShowerUnit.pnlHardwareTypes.Clamp OrElse
                    thisPanel.mHardware(i).mHardwareType = mShowerUnit.pnlHardwareTypes.NoFab)) OrElse
                    (thisPanel.pLocation = m3dPanel.iLoc.iRight And thisPanel.mHardware(i).mHardwareLocation = mShowerUnit.PanelEdges.RightEdge AndAlso
                    (thisPanel.mHardware(i).mHardwareType = mShowerUnit.pnlHardwareTypes.Clamp OrElse
                    thisPanel.mHardware(i).mHardwareType = mShowerUnit.pnlHardwareTypes.NoFab)) OrElse
                    (thisPanel.mHardware(i).mHardwareLocation = mShowerUnit.PanelEdges.TopEdge AndAlso
                    thisPanel.mHardware(i).mHardwareType = mShowerUnit.pnlHardwareTypes.SleeveOverW) Then
            Else
                isaveIdx = isaveIdx + 1
                ReDim Preserve isave(isaveIdx)
                isave(isaveIdx) = thisPanel.mHardware(i)
            End If
        Next
        thisPanel.mHardware = isave
    End Sub
    ''' <summary>
    ''' Clip and Zclip both give NoFab, and Sleeve gives SleeveOverP. Any other top style ends
    ''' without a Return, giving pnlHardwareTypes' value 0.
    ''' </summary>
    Private Function TopClampType() As mShowerUnit.pnlHardwareTypes
        If atTop = m3dPanel.PanelStyles.Clamp Then
            Return mShowerUnit.pnlHardwareTypes.Clamp
        ElseIf atTop = m3dPanel.PanelStyles.Clip Then
            Return mShowerUnit.pnlHardwareTypes.NoFab
        ElseIf atTop = m3dPanel.PanelStyles.Sleeve Then
            Return mShowerUnit.pnlHardwareTypes.SleeveOverP
        ElseIf atTop = m3dPanel.PanelStyles.Zclip Then
            Return mShowerUnit.pnlHardwareTypes.NoFab
        End If
    End Function
    ''' <summary>
    ''' Only Clamp and Clip are mapped; any other bottom style gives 0.
    ''' </summary>
    Public Function btmClampType() As mShowerUnit.pnlHardwareTypes
        If atBtm = m3dPanel.PanelStyles.Clamp Then
            Return mShowerUnit.pnlHardwareTypes.Clamp
        ElseIf atBtm = m3dPanel.PanelStyles.Clip Then
            Return mShowerUnit.pnlHardwareTypes.NoFab
        End If
    End Function
    ''' <summary>
    ''' Only Clamp and Clip are mapped; any other wall style gives 0.
    ''' </summary>
    Public Function wallClampType() As mShowerUnit.pnlHardwareTypes
        If atWall = m3dPanel.PanelStyles.Clamp Then
            Return mShowerUnit.pnlHardwareTypes.Clamp
        ElseIf atWall = m3dPanel.PanelStyles.Clip Then
            Return mShowerUnit.pnlHardwareTypes.NoFab
        End If
    End Function
    ''' <summary>
    ''' Compacts every panel after the EraseManualClamps methods have marked entries as delete.
    ''' RightPanel is read with the loop index of LeftPanel, and both mEuroGlide panels are
    ''' included.
    ''' </summary>
    Public Sub cleanHardware()
        For i = 0 To UBound(LeftPanel)
            cleanHardware(LeftPanel(i))
            cleanHardware(RightPanel(i))
        Next
        cleanHardware(mEuroGlide.egFixed)
        cleanHardware(mEuroGlide.egExtra)
    End Sub
    ''' <summary>
    ''' Keeps every entry whose type is not delete, in order, growing isave one slot at a time. A
    ''' Nothing panel is ignored, and a panel with no hardware receives an empty array.
    ''' </summary>
    Public Sub cleanHardware(thisPanel As m3dPanel.PanelDims)
        If Not thisPanel Is Nothing Then
            Dim isave(-1) As mShowerUnit.pnlHardwareParam
            With thisPanel
                If .mHardware.Length > 0 Then
                    For c = 0 To .mHardware.Length - 1
                        If .mHardware(c).mHardwareType <> mShowerUnit.pnlHardwareTypes.delete Then
                            Dim idx As Integer = isave.Length
                            ReDim Preserve isave(idx) 'resize
                            isave(idx) = .mHardware(c)
                        End If
                    Next
                End If
            End With
            thisPanel.mHardware = isave
        End If
    End Sub
    ''' <summary>
    ''' Marks entries only. Marked entries become delete and are removed later by cleanHardware.
    ''' </summary>
    Public Sub EraseManualClampsBtm()
        For i = 0 To UBound(LeftPanel)
            EraseManualClampsBtm(LeftPanel(i))
            EraseManualClampsBtm(RightPanel(i))
        Next
        EraseManualClampsBtm(mEuroGlide.egFixed)
        EraseManualClampsBtm(mEuroGlide.egExtra)
    End Sub
    Public Sub EraseManualClampsBtm(thisPanel As m3dPanel.PanelDims)
        If Not thisPanel Is Nothing Then
            With thisPanel
                If .mHardware.Length > 0 Then
                    For c = 0 To .mHardware.Length - 1
                        ' The bottom, rise and seat edges all count as bottom here. A Clamp
                        ' survives only when atBtm is Clamp, and a NoFab only when atBtm is Clip.
                        ' Example: with atBtm set to Clip, a manual bottom Clamp becomes delete
                        ' and a NoFab is kept.
                        If .mHardware(c).mHardwareLocation = mShowerUnit.PanelEdges.BtmEdge Or
                            .mHardware(c).mHardwareLocation = mShowerUnit.PanelEdges.R1Edge Or
                            .mHardware(c).mHardwareLocation = mShowerUnit.PanelEdges.R2Edge Or
                            .mHardware(c).mHardwareLocation = mShowerUnit.PanelEdges.S1Edge Or
                            .mHardware(c).mHardwareLocation = mShowerUnit.PanelEdges.S2Edge Then
                            If .mHardware(c).mHardwareType = mShowerUnit.pnlHardwareTypes.Clamp And Not atBtm = m3dPanel.PanelStyles.Clamp Then
                                .mHardware(c).mHardwareType = mShowerUnit.pnlHardwareTypes.delete
                            End If
                            If .mHardware(c).mHardwareType = mShowerUnit.pnlHardwareTypes.NoFab And Not atBtm = m3dPanel.PanelStyles.Clip Then
                                .mHardware(c).mHardwareType = mShowerUnit.pnlHardwareTypes.delete
                            End If
                        End If
                    Next
                End If
            End With
        End If
    End Sub
    Public Sub EraseManualClampsWall()
        For i = 0 To UBound(LeftPanel)
            EraseManualClampsWall(LeftPanel(i))
            EraseManualClampsWall(RightPanel(i))
        Next
        EraseManualClampsWall(mEuroGlide.egFixed)
        EraseManualClampsWall(mEuroGlide.egExtra)
    End Sub
    ''' <summary>
    ''' The wall edge is taken from pLocation. GTG entries on that edge are never marked; a Clamp
    ''' needs atWall Clamp and a NoFab needs atWall Clip to survive.
    ''' </summary>
    Public Sub EraseManualClampsWall(thisPanel As m3dPanel.PanelDims)
        If Not thisPanel Is Nothing Then
            Dim edge As mShowerUnit.PanelEdges
            With thisPanel
                If .mHardware.Length > 0 Then
                    If thisPanel.pLocation = m3dPanel.iLoc.iLeft Then edge = mShowerUnit.PanelEdges.LeftEdge
                    If thisPanel.pLocation = m3dPanel.iLoc.iRight Then edge = mShowerUnit.PanelEdges.RightEdge
                    For c = 0 To .mHardware.Length - 1
                        If .mHardware(c).mHardwareLocation = edge And
                        Not .mHardware(c).mHardwareType = mShowerUnit.pnlHardwareTypes.GTG Then
                            If .mHardware(c).mHardwareType = mShowerUnit.pnlHardwareTypes.Clamp And Not atWall = m3dPanel.PanelStyles.Clamp Then
                                .mHardware(c).mHardwareType = mShowerUnit.pnlHardwareTypes.delete
                            End If
                            If .mHardware(c).mHardwareType = mShowerUnit.pnlHardwareTypes.NoFab And Not atWall = m3dPanel.PanelStyles.Clip Then
                                .mHardware(c).mHardwareType = mShowerUnit.pnlHardwareTypes.delete
                            End If
                        End If
                    Next
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Only the side arrays are walked here; unlike the bottom and wall versions, the mEuroGlide
    ''' panels are left alone.
    ''' </summary>
    Public Sub EraseManualClampsTop()
        For i = 0 To UBound(LeftPanel)
            EraseManualClampsTop(LeftPanel(i))
            EraseManualClampsTop(RightPanel(i))
        Next
    End Sub
    Public Sub EraseManualClampsTop(thisPanel As m3dPanel.PanelDims)
        If Not thisPanel Is Nothing Then
            With thisPanel
                If .mHardware.Length > 0 Then
                    For c = 0 To .mHardware.Length - 1
                        If .mHardware(c).mHardwareLocation = mShowerUnit.PanelEdges.TopEdge Then
                            If .mHardware(c).mHardwareType = mShowerUnit.pnlHardwareTypes.Clamp And Not atTop = m3dPanel.PanelStyles.Clamp Then
                                .mHardware(c).mHardwareType = mShowerUnit.pnlHardwareTypes.delete
                            End If
                            ' A NoFab on the top edge is kept for either Clip or Zclip, matching
                            ' TopClampType, which maps both styles to NoFab.
                            If .mHardware(c).mHardwareType = mShowerUnit.pnlHardwareTypes.NoFab And (Not atTop = m3dPanel.PanelStyles.Clip And Not atTop = m3dPanel.PanelStyles.Zclip) Then
                                .mHardware(c).mHardwareType = mShowerUnit.pnlHardwareTypes.delete
                            End If
                        End If
                    Next
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Copies the hardware of LeftPanel(index) or RightPanel(index) onto thisPanel through
    ''' AddHardware_3D and works out each entry's cutout again. Entries marked delete are skipped,
    ''' and a negative index or an empty slot ends the sub at once. On a right panel, RightEdge
    ''' clamps get GTW cutouts and a RightEdge GTG takes its angle from RightPanel(index + 1), while
    ''' a LeftEdge GTG uses the panel's own pAngle. Left panels mirror this.
    ''' </summary>
    Public Sub addManualClamps(ishower As m3dPanel.tShower, thisPanel As m3dPanel.PanelDims, side As m3dPanel.iLoc, index As Integer)
        Dim sidePanel As m3dPanel.PanelDims = Nothing
        If side = m3dPanel.iLoc.iRight And index >= 0 Then
            sidePanel = RightPanel(index)
        ElseIf side = m3dPanel.iLoc.iLeft And index >= 0 Then
            sidePanel = LeftPanel(index)
        End If
        If sidePanel Is Nothing Then Exit Sub
        ' Each path that reaches AddHardware_3D sets fab first; any entry type that is not handled
        ' leaves through Continue For.
        Dim fab As mShowerUnit.cutoutDetails
        For c = 0 To sidePanel.mHardware.Length - 1
            With sidePanel.mHardware(c)
                If Not .mHardwareType = mShowerUnit.pnlHardwareTypes.delete Then
                    If side = m3dPanel.iLoc.iRight Then
                        If .mHardwareLocation = mShowerUnit.PanelEdges.RightEdge Then
                            If .mHardwareType = mShowerUnit.pnlHardwareTypes.Clamp Then
                                ' AndAlso binds tighter than OrElse. HD_Offset2H therefore gives
                                ' GTW_2O on every panel, while HD_Offset2H_hngSideOnly does so
                                ' only where pLocation equals HngLoc. The 1H pair below works the
                                ' same way.
                                If (optGTW = GTWOptions.HD_Offset2H) OrElse
                                    (optGTW = GTWOptions.HD_Offset2H_hngSideOnly) AndAlso thisPanel.pLocation = HngLoc Then
                                    fab = mShowerUnit.cutoutDetails.GTW_2O
                                ElseIf (optGTW = GTWOptions.HD_Offset1H) OrElse
                                    (optGTW = GTWOptions.HD_Offset1H_hngSideOnly) AndAlso thisPanel.pLocation = HngLoc Then
                                    fab = mShowerUnit.cutoutDetails.GTW_1O
                                ElseIf optGTW = GTWOptions.Offset2x2_Wall Or optGTW = GTWOptions.Offset2x2_Wall_Btm Then
                                    fab = setStdFab(GTW_Offset)
                                Else
                                    fab = setStdFab(GTW_Standard)
                                End If
                            ElseIf .mHardwareType = mShowerUnit.pnlHardwareTypes.GTG Then
                                ' The joint with the next panel picks the GTG cutout: 135 gives
                                ' the 135 cutout, 180 or 0 the operable 180, and 90 depends on
                                ' sMiter. Example: a next panel at -90 with Split Between Panels
                                ' gives GTG_90_M.
                                If Math.Abs(RightPanel(index + 1).pAngle) = 135 Then
                                    fab = mShowerUnit.cutoutDetails.GTG_135_M
                                ElseIf Math.Abs(RightPanel(index + 1).pAngle) = 180 Or RightPanel(index + 1).pAngle = 0 Then
                                    fab = mShowerUnit.cutoutDetails.GTG_180_Oper
                                ElseIf Math.Abs(RightPanel(index + 1).pAngle) = 90 And RightPanel(index + 1).sMiter = "Split Between Panels" Then
                                    fab = mShowerUnit.cutoutDetails.GTG_90_M
                                ElseIf Math.Abs(RightPanel(index + 1).pAngle) = 90 And RightPanel(index + 1).sMiter = "No Miter Front Butt" Then
                                    fab = mShowerUnit.cutoutDetails.GTG_90_RTN
                                Else
                                    fab = mShowerUnit.cutoutDetails.GTG_90_FACE
                                End If
                            ElseIf .mHardwareType = mShowerUnit.pnlHardwareTypes.NoFab Then
                                fab = mShowerUnit.cutoutDetails.none
                            Else
                                Continue For
                            End If
                        ElseIf .mHardwareLocation = mShowerUnit.PanelEdges.LeftEdge Then
                            If .mHardwareType = mShowerUnit.pnlHardwareTypes.GTG Then
                                ' Here the angle is the panel's own pAngle, and the two 90-degree
                                ' sMiter results are reversed from the branch above: No Miter
                                ' Front Butt gives FACE and anything else gives RTN. The two
                                ' panels of one joint therefore get opposite cutouts.
                                If Math.Abs(sidePanel.pAngle) = 135 Then
                                    fab = mShowerUnit.cutoutDetails.GTG_135_M
                                ElseIf Math.Abs(sidePanel.pAngle) = 180 Or sidePanel.pAngle = 0 Then
                                    fab = mShowerUnit.cutoutDetails.GTG_180_Oper
                                ElseIf Math.Abs(sidePanel.pAngle) = 90 And sidePanel.sMiter = "Split Between Panels" Then
                                    fab = mShowerUnit.cutoutDetails.GTG_90_M
                                ElseIf Math.Abs(sidePanel.pAngle) = 90 And sidePanel.sMiter = "No Miter Front Butt" Then
                                    fab = mShowerUnit.cutoutDetails.GTG_90_FACE
                                Else
                                    fab = mShowerUnit.cutoutDetails.GTG_90_RTN
                                End If
                            ElseIf sidePanel.pIndex = 0 And trapped Then
                                ' In a trapped unit, any non-GTG entry on this edge of slot 0 gets
                                ' the standard GTW cutout, whatever its type.
                                fab = setStdFab(GTW_Standard)
                            ElseIf .mHardwareType = mShowerUnit.pnlHardwareTypes.NoFab Then
                                fab = mShowerUnit.cutoutDetails.none
                            Else
                                Continue For
                            End If
                        ElseIf Not (.mHardwareLocation = mShowerUnit.PanelEdges.RightEdge Or
                                .mHardwareLocation = mShowerUnit.PanelEdges.LeftEdge) Then
                            ' Top, bottom, rise and seat edges follow the bottom rule: the offset
                            ' cutout applies only under Offset2x2_Wall_Btm.
                            If .mHardwareType = mShowerUnit.pnlHardwareTypes.Clamp AndAlso optGTW = GTWOptions.Offset2x2_Wall_Btm Then
                                fab = setStdFab(GTW_Offset)
                            ElseIf .mHardwareType = mShowerUnit.pnlHardwareTypes.Clamp Then
                                fab = setStdFab(GTW_Standard)
                            ElseIf .mHardwareType = mShowerUnit.pnlHardwareTypes.NoFab Then
                                fab = mShowerUnit.cutoutDetails.none
                            Else
                                Continue For
                            End If
                        End If
                    Else
                        ' Mirror of the right-panel branch. LeftEdge takes the GTW clamp cutouts
                        ' and the angle of LeftPanel(index + 1), and RightEdge takes the panel's
                        ' own angle with the reversed 90-degree mapping.
                        If .mHardwareLocation = mShowerUnit.PanelEdges.LeftEdge Then
                            If .mHardwareType = mShowerUnit.pnlHardwareTypes.Clamp Then
                                If (optGTW = GTWOptions.HD_Offset2H) OrElse
                                    (optGTW = GTWOptions.HD_Offset2H_hngSideOnly) AndAlso thisPanel.pLocation = HngLoc Then
                                    fab = mShowerUnit.cutoutDetails.GTW_2O
                                ElseIf (optGTW = GTWOptions.HD_Offset1H) OrElse
                                    (optGTW = GTWOptions.HD_Offset1H_hngSideOnly) AndAlso thisPanel.pLocation = HngLoc Then
                                    fab = mShowerUnit.cutoutDetails.GTW_1O
                                ElseIf optGTW = GTWOptions.Offset2x2_Wall Or optGTW = GTWOptions.Offset2x2_Wall_Btm Then
                                    fab = setStdFab(GTW_Offset)
                                Else
                                    fab = setStdFab(GTW_Standard)
                                End If
                            ElseIf .mHardwareType = mShowerUnit.pnlHardwareTypes.GTG Then
                                If Math.Abs(LeftPanel(index + 1).pAngle) = 135 Then
                                    fab = mShowerUnit.cutoutDetails.GTG_135_M
                                ElseIf Math.Abs(LeftPanel(index + 1).pAngle) = 180 Or LeftPanel(index + 1).pAngle = 0 Then
                                    fab = mShowerUnit.cutoutDetails.GTG_180_Oper
                                ElseIf Math.Abs(LeftPanel(index + 1).pAngle) = 90 And LeftPanel(index + 1).sMiter = "Split Between Panels" Then
                                    fab = mShowerUnit.cutoutDetails.GTG_90_M
                                ElseIf Math.Abs(LeftPanel(index + 1).pAngle) = 90 And LeftPanel(index + 1).sMiter = "No Miter Front Butt" Then
                                    fab = mShowerUnit.cutoutDetails.GTG_90_RTN
                                Else
                                    fab = mShowerUnit.cutoutDetails.GTG_90_FACE
                                End If
                            ElseIf sidePanel.pIndex = 0 And trapped Then
                                fab = setStdFab(GTW_Standard)
                            ElseIf .mHardwareType = mShowerUnit.pnlHardwareTypes.NoFab Then
                                fab = mShowerUnit.cutoutDetails.none
                            Else
                                Continue For
                            End If
                        ElseIf .mHardwareLocation = mShowerUnit.PanelEdges.RightEdge Then
                            If .mHardwareType = mShowerUnit.pnlHardwareTypes.GTG Then
                                If Math.Abs(sidePanel.pAngle) = 135 Then
                                    fab = mShowerUnit.cutoutDetails.GTG_135_M
                                ElseIf Math.Abs(sidePanel.pAngle) = 180 Or sidePanel.pAngle = 0 Then
                                    fab = mShowerUnit.cutoutDetails.GTG_180_Oper
                                ElseIf Math.Abs(sidePanel.pAngle) = 90 And sidePanel.sMiter = "Split Between Panels" Then
                                    fab = mShowerUnit.cutoutDetails.GTG_90_M
                                ElseIf Math.Abs(sidePanel.pAngle) = 90 And sidePanel.sMiter = "No Miter Front Butt" Then
                                    fab = mShowerUnit.cutoutDetails.GTG_90_FACE
                                Else
                                    fab = mShowerUnit.cutoutDetails.GTG_90_RTN
                                End If
                            ElseIf .mHardwareType = mShowerUnit.pnlHardwareTypes.NoFab Then
                                fab = mShowerUnit.cutoutDetails.none
                            Else
                                Continue For
                            End If
                        ElseIf Not (.mHardwareLocation = mShowerUnit.PanelEdges.RightEdge Or
                                .mHardwareLocation = mShowerUnit.PanelEdges.LeftEdge) Then
                            If .mHardwareType = mShowerUnit.pnlHardwareTypes.Clamp AndAlso optGTW = GTWOptions.Offset2x2_Wall_Btm Then
                                fab = setStdFab(GTW_Offset)
                            ElseIf .mHardwareType = mShowerUnit.pnlHardwareTypes.Clamp Then
                                fab = setStdFab(GTW_Standard)
                            ElseIf .mHardwareType = mShowerUnit.pnlHardwareTypes.NoFab Then
                                fab = mShowerUnit.cutoutDetails.none
                            Else
                                Continue For
                            End If
                        End If
                    End If
                    ' With a threshold, bottom-edge entries are copied only onto buttress panels.
                    If Not (threshold AndAlso .mHardwareLocation = mShowerUnit.PanelEdges.BtmEdge AndAlso Not isButtressPanel(thisPanel.pType)) Then
                        Dim riseBtm As Single = Nothing
                        ' A GTG on a full-height panel that is measured from the bottom is raised
                        ' by the next panel's pRise1 when that panel is a buttress. Otherwise
                        ' riseBtm stays 0 and the offset is copied unchanged.
                        If .mHardwareType = mShowerUnit.pnlHardwareTypes.GTG And isFullheightPanel(sidePanel.pType) And
                            side = .mHardwareLocation And .mOffsetFrom = mShowerUnit.PanelEdges.BtmEdge Then
                            riseBtm = nextPanelButtressReturnRise(side, index)
                        End If
                        AddHardware_3D(ishower, thisPanel, .mHardwareType, .mHardwareLocation, .mHardwareOffset + riseBtm, .mOffsetFrom, fab)
                    End If
                End If
            End With
        Next
    End Sub
    ''' <summary>
    ''' Returns pRise1 of slot index + 1 when that panel is a buttress. An empty slot or any other
    ''' type ends without a Return, giving 0.
    ''' </summary>
    Private Function nextPanelButtressReturnRise(side As m3dPanel.iLoc, index As Integer) As Single
        Dim nextPanel As m3dPanel.PanelDims
        If side = m3dPanel.iLoc.iRight Then
            nextPanel = RightPanel(index + 1)
        Else
            nextPanel = LeftPanel(index + 1)
        End If
        If Not nextPanel Is Nothing Then
            If isButtressPanel(nextPanel.pType) Then
                Return nextPanel.pRise1
            Else
            End If
        Else
        End If
    End Function
    ''' <summary>
    ''' Rebuilds a panel's automatic hardware from nothing. ReDim to -1 empties mHardware first, so
    ''' a repeated call does not stack copies. The order is top, wall, bottom (one routine or the
    ''' other, chosen by twoWallOneBtm), then transom.
    ''' </summary>
    Public Sub addAutoClamps(ishower As m3dPanel.tShower, thisPanel As m3dPanel.PanelDims)
        ReDim thisPanel.mHardware(-1)
        addTopClamps(ishower, thisPanel)
        addWallClamps(ishower, thisPanel)
        If twoWallOneBtm Then
            addAutoClampsTwoWall(ishower, thisPanel)
        Else
            addAutoClampsTwoBtm(ishower, thisPanel)
        End If
        AddTransomClamps(ishower, thisPanel)
    End Sub
    ''' <summary>
    ''' Places one bottom clamp per panel, stepped in from the edge that LeftRight_Right returns.
    ''' The panel shape chooses whether the run is the width, a seat, or both, and a run too short
    ''' for the bottom moves the clamp to a seat edge.
    ''' </summary>
    Public Sub addAutoClampsTwoWall(ishower As m3dPanel.tShower, thisPanel As m3dPanel.PanelDims)
        If Not AutoClamps Then Exit Sub
        Dim print1 As Single, print2 As Single, seatLength As Single, seatLength2 As Single, panelLength As Single, clampStepOver As Single
        Dim fab As mShowerUnit.cutoutDetails
        ' The bottom cutout is the offset fab only for bottom clamps under Offset2x2_Wall_Btm, the
        ' standard fab for other bottom clamps, and none for clips.
        If btmClampType() = mShowerUnit.pnlHardwareTypes.Clamp AndAlso optGTW = GTWOptions.Offset2x2_Wall_Btm Then
            fab = setStdFab(GTW_Offset)
        ElseIf btmClampType() = mShowerUnit.pnlHardwareTypes.Clamp Then
            fab = setStdFab(GTW_Standard)
        Else
            fab = mShowerUnit.cutoutDetails.none
        End If
        If isLevelPanel(thisPanel.pType) Then
            ' Level panel: the run is the width less doorWidthDeduct. Example: 30 with no
            ' deduction gives stepover 6, because 30 is not below hClampMin3, so one clamp sits 6
            ' in. A run of 8 gets one centred clamp, and a run of 3 or less gets none.
            panelLength = thisPanel.pWidth - mPacificGlassCalculation.doorWidthDeduct(thisPanel)
            clampStepOver = mPacific.ClampStepover(panelLength)
            print1 = RoundUp16(panelLength / 2)
            If ClampBtm() AndAlso AutoClampBtm And Not threshold Then
                If panelLength > hClampMin1 Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, clampStepOver, LeftRight_Right(thisPanel), fab)
                ElseIf panelLength > hClampMin0 Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, print1, LeftRight_Right(thisPanel), fab)
                End If
            End If
        ElseIf isButtressPanel(thisPanel.pType) And Not isNotchPanel(thisPanel.pType) Then
            ' Plain buttress: pSeat1 replaces the width and AutoClampSeat replaces AutoClampBtm;
            ' threshold is not checked here.
            seatLength = thisPanel.pSeat1
            clampStepOver = mPacific.ClampStepover(seatLength)
            print1 = RoundUp16(seatLength / 2)
            If (ClampBtm() AndAlso AutoClampSeat) Then
                If seatLength > hClampMin1 Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, clampStepOver, LeftRight_Right(thisPanel), fab)
                ElseIf seatLength > hClampMin0 Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, print1, LeftRight_Right(thisPanel), fab)
                End If
            End If
        ElseIf isButtressPanel(thisPanel.pType) AndAlso isNotchPanel(thisPanel.pType) AndAlso ClampBtm() Then
            ' Notched buttress: the stepover is sized on both seats together, but the clamp goes
            ' on the bottom when pSeat1 exceeds hClampMin1, or is centred on pSeat1 when pSeat1
            ' exceeds hClampMin0. Only if pSeat1 is too short does it go on S1Edge from R1Edge,
            ' and then only when pSeat2 exceeds hClampMin1. Example: seats 12 and 20 give 32,
            ' stepover 6, and a bottom clamp 6 in.
            seatLength = thisPanel.pSeat1
            seatLength2 = thisPanel.pSeat2
            print1 = seatLength + seatLength2
            clampStepOver = mPacific.ClampStepover(print1)
            If seatLength > hClampMin1 Then
                If ClampBtm() AndAlso AutoClampSeat Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, clampStepOver, LeftRight_Right(thisPanel), fab)
                End If
            ElseIf seatLength > hClampMin0 Then
                If ClampBtm() AndAlso AutoClampSeat Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, RoundUp16(seatLength / 2), LeftRight_Right(thisPanel), fab)
                End If
            Else
                If seatLength2 > hClampMin1 Then
                    If ClampBtm() AndAlso AutoClampSeat Then
                        AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.S1Edge, clampStepOver, mShowerUnit.PanelEdges.R1Edge, fab)
                    End If
                End If
            End If
        ElseIf isDoubleNotch(thisPanel.pType) AndAlso ClampBtm() Then
            ' Double notch: the stepover comes from the width plus both seats. The bottom run wins
            ' when it exceeds hClampMin0. Otherwise the clamp goes on S2 measured from R2 when
            ' pSeat2 exceeds hClampMin1, or else on S1 measured from R1.
            panelLength = thisPanel.pWidth - mPacificGlassCalculation.doorWidthDeduct(thisPanel)
            seatLength = thisPanel.pSeat1
            seatLength2 = thisPanel.pSeat2
            print1 = panelLength + seatLength + seatLength2
            clampStepOver = mPacific.ClampStepover(print1)
            If panelLength > hClampMin1 Then
                If ClampBtm() AndAlso AutoClampBtm AndAlso Not threshold Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, clampStepOver, LeftRight_Right(thisPanel), fab)
                End If
            ElseIf panelLength > hClampMin0 Then
                If ClampBtm() AndAlso AutoClampBtm AndAlso Not threshold Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, RoundUp16(panelLength / 2), LeftRight_Right(thisPanel), fab)
                End If
            Else
                If seatLength2 > hClampMin1 Then
                    If ClampBtm() AndAlso AutoClampSeat Then
                        AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.S2Edge, clampStepOver, mShowerUnit.PanelEdges.R2Edge, fab)
                    End If
                ElseIf seatLength > hClampMin1 Then
                    If ClampBtm() AndAlso AutoClampSeat Then
                        AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.S1Edge, clampStepOver, mShowerUnit.PanelEdges.R1Edge, fab)
                    End If
                End If
            End If
        ElseIf Not isButtressPanel(thisPanel.pType) AndAlso isNotchPanel(thisPanel.pType) AndAlso ClampBtm() Then
            ' Notched, not a buttress: the width plus pSeat1 sizes the stepover. A bottom run too
            ' short for a clamp passes it to S1Edge, measured from R1Edge, when pSeat1 exceeds
            ' hClampMin1.
            panelLength = thisPanel.pWidth - mPacificGlassCalculation.doorWidthDeduct(thisPanel)
            seatLength = thisPanel.pSeat1
            print1 = panelLength + seatLength
            clampStepOver = mPacific.ClampStepover(print1)
            If panelLength > hClampMin1 Then
                If ClampBtm() AndAlso AutoClampBtm AndAlso Not threshold Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, clampStepOver, LeftRight_Right(thisPanel), fab)
                End If
            ElseIf panelLength > hClampMin0 Then
                If ClampBtm() AndAlso AutoClampBtm AndAlso Not threshold Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, RoundUp16(panelLength / 2), LeftRight_Right(thisPanel), fab)
                End If
            ElseIf seatLength > hClampMin1 Then
                If ClampBtm() AndAlso AutoClampSeat Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.S1Edge, clampStepOver, mShowerUnit.PanelEdges.R1Edge, fab)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same cutout choice and panel cases as addAutoClampsTwoWall, but a long run gets a clamp from
    ''' each end, through LeftRight_Right and LeftRight_Left. A run between hClampMin0 and
    ''' hClampMin1 still gets only one centred clamp, and notched shapes add their second clamp in a
    ''' separate block.
    ''' </summary>
    Public Sub addAutoClampsTwoBtm(ishower As m3dPanel.tShower, thisPanel As m3dPanel.PanelDims)
        If Not AutoClamps Then Exit Sub
        Dim print1 As Single, print2 As Single, seatLength As Single, seatLength2 As Single, panelLength As Single, clampStepOver As Single
        Dim fab As mShowerUnit.cutoutDetails
        If btmClampType() = mShowerUnit.pnlHardwareTypes.Clamp AndAlso optGTW = GTWOptions.Offset2x2_Wall_Btm Then
            fab = setStdFab(GTW_Offset)
        ElseIf btmClampType() = mShowerUnit.pnlHardwareTypes.Clamp Then
            fab = setStdFab(GTW_Standard)
        Else
            fab = mShowerUnit.cutoutDetails.none
        End If
        If isLevelPanel(thisPanel.pType) Then
            panelLength = thisPanel.pWidth - mPacificGlassCalculation.doorWidthDeduct(thisPanel)
            clampStepOver = mPacific.ClampStepover(panelLength)
            print1 = RoundUp16(panelLength / 2)
            ' Example: a level width of 20 with no deduction gives stepover 3, and clamps sit 3 in
            ' from each end.
            If (ClampBtm() AndAlso AutoClampBtm) And Not threshold Then
                If panelLength > hClampMin1 Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, clampStepOver, LeftRight_Right(thisPanel), fab)
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, clampStepOver, LeftRight_Left(thisPanel), fab)
                ElseIf panelLength > hClampMin0 Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, print1, LeftRight_Right(thisPanel), fab)
                End If
            End If
        ElseIf isButtressPanel(thisPanel.pType) And Not isNotchPanel(thisPanel.pType) Then
            seatLength = thisPanel.pSeat1
            clampStepOver = mPacific.ClampStepover(seatLength)
            print1 = RoundUp16(seatLength / 2)
            If ClampBtm() AndAlso AutoClampSeat Then
                If seatLength > hClampMin1 Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, clampStepOver, LeftRight_Right(thisPanel), fab)
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, clampStepOver, LeftRight_Left(thisPanel), fab)
                ElseIf seatLength > hClampMin0 Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, print1, LeftRight_Right(thisPanel), fab)
                End If
            End If
        ElseIf isButtressPanel(thisPanel.pType) And isNotchPanel(thisPanel.pType) Then
            seatLength = thisPanel.pSeat1
            seatLength2 = thisPanel.pSeat2
            print1 = seatLength + seatLength2
            clampStepOver = mPacific.ClampStepover(print1)
            If seatLength > hClampMin1 Then
                If ClampBtm() AndAlso AutoClampSeat Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, clampStepOver, LeftRight_Right(thisPanel), fab)
                End If
            ElseIf seatLength > hClampMin0 Then
                If ClampBtm() AndAlso AutoClampSeat Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, RoundUp16(seatLength / 2), LeftRight_Right(thisPanel), fab)
                End If
            Else
                If seatLength2 > hClampMin1 Then
                    If ClampBtm() AndAlso AutoClampSeat Then
                        AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.S1Edge, clampStepOver, mShowerUnit.PanelEdges.R1Edge, fab)
                    End If
                End If
            End If
            ' Second clamp for a notched buttress, measured from the LeftRight_Left side. It goes
            ' on S1Edge stepped in when pSeat2 exceeds hClampMin1, or is centred on pSeat2 when
            ' pSeat2 exceeds hClampMin0. Otherwise it becomes a further bottom clamp from R1Edge
            ' if pSeat1 exceeds hClampMin1.
            If seatLength2 > hClampMin1 Then
                If ClampBtm() AndAlso AutoClampSeat Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.S1Edge, clampStepOver, LeftRight_Left(thisPanel), fab)
                End If
            ElseIf seatLength2 > hClampMin0 Then
                If ClampBtm() AndAlso AutoClampSeat Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.S1Edge, RoundUp16(seatLength2 / 2), LeftRight_Left(thisPanel), fab)
                End If
            Else
                If seatLength > hClampMin1 Then
                    If ClampBtm() AndAlso AutoClampSeat Then
                        AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, clampStepOver, mShowerUnit.PanelEdges.R1Edge, fab)
                    End If
                End If
            End If
        ElseIf isDoubleNotch(thisPanel.pType) Then
            ' Double notch: the first chain places a clamp as in addAutoClampsTwoWall. The second
            ' chain adds one from the LeftRight_Left side and tries S2, then S1, then, as a last
            ' resort, the bottom run when there is no threshold.
            panelLength = thisPanel.pWidth - mPacificGlassCalculation.doorWidthDeduct(thisPanel)
            seatLength = thisPanel.pSeat1
            seatLength2 = thisPanel.pSeat2
            print1 = panelLength + seatLength + seatLength2
            clampStepOver = mPacific.ClampStepover(print1)
            If panelLength > hClampMin1 Then
                If ClampBtm() AndAlso AutoClampBtm AndAlso Not threshold Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, clampStepOver, LeftRight_Right(thisPanel), fab)
                End If
            ElseIf panelLength > hClampMin0 Then
                If ClampBtm() AndAlso AutoClampBtm AndAlso Not threshold Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, RoundUp16(panelLength / 2), LeftRight_Right(thisPanel), fab)
                End If
            ElseIf seatLength2 > hClampMin1 Then
                If ClampBtm() AndAlso AutoClampSeat Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.S2Edge, clampStepOver, mShowerUnit.PanelEdges.R2Edge, fab)
                End If
            ElseIf seatLength > hClampMin1 Then
                If ClampBtm() AndAlso AutoClampSeat Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.S1Edge, clampStepOver, mShowerUnit.PanelEdges.R1Edge, fab)
                End If
            End If
            If seatLength2 > hClampMin1 Then
                If ClampBtm() AndAlso AutoClampSeat Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.S2Edge, clampStepOver, LeftRight_Left(thisPanel), fab)
                End If
            ElseIf seatLength2 > hClampMin0 Then
                If ClampBtm() AndAlso AutoClampSeat Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.S2Edge, RoundUp16(seatLength2 / 2), LeftRight_Left(thisPanel), fab)
                End If
            ElseIf seatLength > hClampMin1 Then
                If ClampBtm() AndAlso AutoClampSeat Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.S1Edge, clampStepOver, mShowerUnit.PanelEdges.R2Edge, fab)
                End If
            ElseIf seatLength > hClampMin0 Then
                If ClampBtm() AndAlso AutoClampSeat Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.S1Edge, RoundUp16(seatLength / 2), mShowerUnit.PanelEdges.R2Edge, fab)
                End If
            ElseIf panelLength > hClampMin1 And Not threshold Then
                If ClampBtm() AndAlso AutoClampBtm Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, clampStepOver, mShowerUnit.PanelEdges.R1Edge, fab)
                End If
            End If
        ElseIf Not isButtressPanel(thisPanel.pType) And isNotchPanel(thisPanel.pType) Then
            ' Notched, not a buttress: the first chain works as in addAutoClampsTwoWall. The
            ' second adds a clamp on S1Edge from the LeftRight_Left side, stepped or centred
            ' according to pSeat1, or else on the bottom from R1Edge when the run is long enough
            ' and there is no threshold.
            panelLength = thisPanel.pWidth - mPacificGlassCalculation.doorWidthDeduct(thisPanel)
            seatLength = thisPanel.pSeat1
            print1 = panelLength + seatLength
            clampStepOver = mPacific.ClampStepover(print1)
            If panelLength > hClampMin1 Then
                If ClampBtm() AndAlso AutoClampBtm AndAlso Not threshold Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, clampStepOver, LeftRight_Right(thisPanel), fab)
                End If
            ElseIf panelLength > hClampMin0 Then
                If ClampBtm() AndAlso AutoClampBtm AndAlso Not threshold Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, RoundUp16(panelLength / 2), LeftRight_Right(thisPanel), fab)
                End If
            ElseIf seatLength > hClampMin1 Then
                If ClampBtm() AndAlso AutoClampSeat Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.S1Edge, clampStepOver, mShowerUnit.PanelEdges.R1Edge, fab)
                End If
            End If
            If seatLength > hClampMin1 Then
                If ClampBtm() AndAlso AutoClampSeat Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.S1Edge, clampStepOver, LeftRight_Left(thisPanel), fab)
                End If
            ElseIf seatLength > hClampMin0 Then
                If ClampBtm() AndAlso AutoClampSeat Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.S1Edge, RoundUp16(seatLength / 2), LeftRight_Left(thisPanel), fab)
                End If
            ElseIf panelLength > hClampMin1 And Not threshold Then
                If ClampBtm() AndAlso AutoClampBtm Then
                    AddHardware_3D(ishower, thisPanel, btmClampType(), mShowerUnit.PanelEdges.BtmEdge, clampStepOver, mShowerUnit.PanelEdges.R1Edge, fab)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the GTG clamps that join a transom to the panels, all measured from TopEdge at leftP.
    ''' Slot-0 panels get one on RightEdge (left side) or LeftEdge (right side), and the transom
    ''' panel itself gets one on each side.
    ''' </summary>
    Public Sub AddTransomClamps(ishower As m3dPanel.tShower, thisPanel As m3dPanel.PanelDims)
        Dim leftP As Single
        Dim fab As mShowerUnit.cutoutDetails = mShowerUnit.cutoutDetails.GTG_180_Oper
        If hasTransom() Then
            ' rise starts as minus the top deduction. Under a header it gains 1.1875 for an
            ' operable transom and becomes exactly 0 for a fixed one. Example: a deduction of 0.5
            ' under a header with an operable transom gives -0.5 + 1.1875 = 0.6875, which is added
            ' to RoundUp16 of half the transom glass height.
            Dim rise = -mPacificGlassCalculation.panelTopDeduct()
            If atTop = m3dPanel.PanelStyles.Header And optTransom = Transom.Operable Then
                rise = rise + 1.1875
            ElseIf atTop = m3dPanel.PanelStyles.Header And optTransom = Transom.Fixed Then
                rise = 0
            End If
            leftP = RoundUp16(TransomPanelHeight() / 2) + rise
            ' Only a pAngle of exactly 90 or 135 changes the cutout; a negative angle keeps the
            ' operable 180 cutout set above.
            If thisPanel.pAngle = 90 Then fab = mShowerUnit.cutoutDetails.GTG_90_FACE
            If thisPanel.pAngle = 135 Then fab = mShowerUnit.cutoutDetails.GTG_135_M
            If thisPanel.pIndex = 0 And thisPanel.pLocation = m3dPanel.iLoc.iLeft Then
                AddHardware_3D(ishower, thisPanel, mShowerUnit.pnlHardwareTypes.GTG, mShowerUnit.PanelEdges.RightEdge, leftP, mShowerUnit.PanelEdges.TopEdge, fab)
            ElseIf thisPanel.pIndex = 0 And thisPanel.pLocation = m3dPanel.iLoc.iRight Then
                AddHardware_3D(ishower, thisPanel, mShowerUnit.pnlHardwareTypes.GTG, mShowerUnit.PanelEdges.LeftEdge, leftP, mShowerUnit.PanelEdges.TopEdge, fab)
            End If
        End If
        ' leftP is set only inside the hasTransom block, so if that returned False, the transom's
        ' own clamps are placed at 0.
        If isTransom(thisPanel.pType) Then
            fab = mShowerUnit.cutoutDetails.GTG_180_Oper
            If LeftPanel(0) Is Nothing Then
                AddHardware_3D(ishower, thisPanel, mShowerUnit.pnlHardwareTypes.GTG, mShowerUnit.PanelEdges.LeftEdge, leftP, mShowerUnit.PanelEdges.TopEdge, fab)
            Else
                ' On the transom, a side panel at 90 gives RTN, while the panel's side of that
                ' joint got FACE above. A side panel at 135 gives the 135 cutout, and a side with
                ' no panel keeps the operable 180.
                If LeftPanel(0).pAngle = 90 Then fab = mShowerUnit.cutoutDetails.GTG_90_RTN
                If LeftPanel(0).pAngle = 135 Then fab = mShowerUnit.cutoutDetails.GTG_135_M
                AddHardware_3D(ishower, thisPanel, mShowerUnit.pnlHardwareTypes.GTG, mShowerUnit.PanelEdges.LeftEdge, leftP, mShowerUnit.PanelEdges.TopEdge, fab)
            End If
            fab = mShowerUnit.cutoutDetails.GTG_180_Oper
            If RightPanel(0) Is Nothing Then
                AddHardware_3D(ishower, thisPanel, mShowerUnit.pnlHardwareTypes.GTG, mShowerUnit.PanelEdges.RightEdge, leftP, mShowerUnit.PanelEdges.TopEdge, fab)
            Else
                If RightPanel(0).pAngle = 90 Then fab = mShowerUnit.cutoutDetails.GTG_90_RTN
                If RightPanel(0).pAngle = 135 Then fab = mShowerUnit.cutoutDetails.GTG_135_M
                AddHardware_3D(ishower, thisPanel, mShowerUnit.pnlHardwareTypes.GTG, mShowerUnit.PanelEdges.RightEdge, leftP, mShowerUnit.PanelEdges.TopEdge, fab)
            End If
        End If


    End Sub
    ''' <summary>
    ''' Glass height of TransPanel, or 0 when the panel or its glassLite is missing.
    ''' </summary>
    Private Function TransomPanelHeight() As Single
        If Not TransPanel Is Nothing Then
            If Not TransPanel.glassLite Is Nothing Then
                Return TransPanel.glassLite.panel.panelheight
            Else
            End If
        Else
        End If
    End Function
    ''' <summary>
    ''' pTransH of the first transom entry in Shower.pDims, or 0 when there is none.
    ''' </summary>
    Private Function TransomHeight() As Single
        For i = 0 To UBound(Shower.pDims)
            If isTransom(Shower.pDims(i).pType) Then
                Return Shower.pDims(i).pTransH
            End If
        Next
    End Function
    ''' <summary>
    ''' Mirror mapping: RightEdge for a left panel and LeftEdge for a right one, so one call places
    ''' hardware symmetrically on both sides. Any other location ends without a Return, giving
    ''' PanelEdges' value 0.
    ''' </summary>
    Private Function LeftRight_Right(thispanel As m3dPanel.PanelDims) As mShowerUnit.PanelEdges
        If thispanel.pLocation = m3dPanel.iLoc.iLeft Then
            Return mShowerUnit.PanelEdges.RightEdge
        ElseIf thispanel.pLocation = m3dPanel.iLoc.iRight Then
            Return mShowerUnit.PanelEdges.LeftEdge
        End If
    End Function
    ''' <summary>
    ''' The opposite mapping to LeftRight_Right, used for the second clamp of two-clamp runs.
    ''' </summary>
    Private Function LeftRight_Left(thispanel As m3dPanel.PanelDims) As mShowerUnit.PanelEdges
        If thispanel.pLocation = m3dPanel.iLoc.iLeft Then
            Return mShowerUnit.PanelEdges.LeftEdge
        ElseIf thispanel.pLocation = m3dPanel.iLoc.iRight Then
            Return mShowerUnit.PanelEdges.RightEdge
        End If
    End Function
    ''' <summary>
    ''' Transom panels get no top clamps. For automatic top clamps on a clamp-ready top, the run is
    ''' the width plus both seats. A sleeve top instead places hardware near the panel's angled
    ''' joints.
    ''' </summary>
    Private Sub addTopClamps(ishower As m3dPanel.tShower, thisPanel As m3dPanel.PanelDims)
        If isTransom(thisPanel.pType) Then Exit Sub
        Dim print1 As Single, print2 As Single, seatLength As Single, seatLength2 As Single, panelLength As Single, clampStepOver As Single
        Dim fab As mShowerUnit.cutoutDetails
        If AutoClamps AndAlso AutoClampTop AndAlso ClampTop() Then
            If TopClampType() = mShowerUnit.pnlHardwareTypes.Clamp Then
                fab = setStdFab(GTW_Standard)
            Else
                fab = mShowerUnit.cutoutDetails.none
            End If
            panelLength = thisPanel.pWidth
            seatLength = thisPanel.pSeat1
            seatLength2 = thisPanel.pSeat2
            ' Example: width 20 with no seats gives 20, which exceeds hClampMin1, so stepover is 3
            ' and one clamp sits 3 in from LeftRight_Right's edge, plus one from the other end in
            ' two-bottom mode. A run of 8 gets one clamp at RoundUp16(4).
            print1 = panelLength + seatLength + seatLength2
            clampStepOver = mPacific.ClampStepover(print1)
            print2 = RoundUp16(print1 / 2)
            If print1 > hClampMin1 Then
                AddHardware_3D(ishower, thisPanel, TopClampType(), mShowerUnit.PanelEdges.TopEdge, clampStepOver, LeftRight_Right(thisPanel), fab)
                If Not twoWallOneBtm Then AddHardware_3D(ishower, thisPanel, TopClampType(), mShowerUnit.PanelEdges.TopEdge, clampStepOver, LeftRight_Left(thisPanel), fab)
            ElseIf print1 <= hClampMin1 And print1 > hClampMin0 Then
                AddHardware_3D(ishower, thisPanel, TopClampType(), mShowerUnit.PanelEdges.TopEdge, print2, LeftRight_Right(thisPanel), fab)
            End If
        ElseIf SleeveTop() Then
            ' Sleeve top: hardware goes 1.5 in from the LeftRight_Left end when the next slot's
            ' angle is 90 to 180 or 0, and 1.5 in from the LeftRight_Right end when this slot,
            ' above 0, has such an angle. And binds tighter than Or, so 0 passes on its own. fab
            ' is not set on this path, so its default value is passed.
            Dim i2 = thisPanel.pLocation
            Dim i3 = thisPanel.pIndex
            If i2 = m3dPanel.iLoc.iLeft Then
                If i3 < UBound(LeftPanel) AndAlso (Not LeftPanel(i3 + 1) Is Nothing) Then
                    If (Math.Abs(LeftPanel(i3 + 1).pAngle) >= 90 And Math.Abs(LeftPanel(i3 + 1).pAngle) <= 180 Or Math.Abs(LeftPanel(i3 + 1).pAngle) = 0) Then
                        AddHardware_3D(ishower, thisPanel, TopClampType(), mShowerUnit.PanelEdges.TopEdge, 1.5, LeftRight_Left(thisPanel), fab)
                    End If
                End If
                If i3 > 0 Then
                    If (Math.Abs(LeftPanel(i3).pAngle) >= 90 And Math.Abs(LeftPanel(i3).pAngle) <= 180 Or Math.Abs(LeftPanel(i3).pAngle) = 0) Then
                        AddHardware_3D(ishower, thisPanel, TopClampType(), mShowerUnit.PanelEdges.TopEdge, 1.5, LeftRight_Right(thisPanel), fab)
                    End If
                End If
            ElseIf i2 = m3dPanel.iLoc.iRight Then
                If i3 < UBound(RightPanel) AndAlso (Not RightPanel(i3 + 1) Is Nothing) Then
                    If (Math.Abs(RightPanel(i3 + 1).pAngle) >= 90 And Math.Abs(RightPanel(i3 + 1).pAngle) <= 180 Or Math.Abs(RightPanel(i3 + 1).pAngle) = 0) Then
                        AddHardware_3D(ishower, thisPanel, TopClampType(), mShowerUnit.PanelEdges.TopEdge, 1.5, LeftRight_Left(thisPanel), fab)
                    End If
                End If
                If i3 > 0 Then
                    If (Math.Abs(RightPanel(i3).pAngle) >= 90 And Math.Abs(RightPanel(i3).pAngle) <= 180 Or Math.Abs(RightPanel(i3).pAngle) = 0) Then
                        AddHardware_3D(ishower, thisPanel, TopClampType(), mShowerUnit.PanelEdges.TopEdge, 1.5, LeftRight_Right(thisPanel), fab)
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub addWallClamps(ishower As m3dPanel.tShower, thisPanel As m3dPanel.PanelDims)
        ' Fixed and Extra panels get wall hardware only when applyFace is True.
        If (thisPanel.pName = "Fixed" Or thisPanel.pName = "Extra") And Not applyFace Then Exit Sub
        Dim fab As mShowerUnit.cutoutDetails
        ' The cutout rule is the same as for wall clamps in addManualClamps, including the
        ' AndAlso/OrElse grouping of the HD options.
        If wallClampType() = mShowerUnit.pnlHardwareTypes.Clamp Then
            If (optGTW = GTWOptions.HD_Offset2H) OrElse
                (optGTW = GTWOptions.HD_Offset2H_hngSideOnly) AndAlso thisPanel.pLocation = HngLoc Then
                fab = mShowerUnit.cutoutDetails.GTW_2O
            ElseIf (optGTW = GTWOptions.HD_Offset1H) OrElse
                (optGTW = GTWOptions.HD_Offset1H_hngSideOnly) AndAlso thisPanel.pLocation = HngLoc Then
                fab = mShowerUnit.cutoutDetails.GTW_1O
            ElseIf optGTW = GTWOptions.Offset2x2_Wall Or optGTW = GTWOptions.Offset2x2_Wall_Btm Then
                fab = setStdFab(GTW_Offset)
            Else
                fab = setStdFab(GTW_Standard)
            End If
        Else
            fab = mShowerUnit.cutoutDetails.none
        End If
        If AutoClamps AndAlso AutoClampWall AndAlso ClampWall() Then
            ' A panel with lastPanelLeft set and pIndex above -1, either on the left or trapped on
            ' the right, gets a LeftEdge clamp vClampEdge down from the top. A lower clamp follows
            ' only when pHeight2 exceeds three vClampEdge, measured from the bottom, S1 or S2 edge
            ' according to the panel's shape.
            If thisPanel.lastPanelLeft And thisPanel.pIndex > -1 AndAlso
                            (thisPanel.pLocation = m3dPanel.iLoc.iLeft OrElse
                            (thisPanel.pLocation = m3dPanel.iLoc.iRight And thisPanel.isTrapped)) Then
                AddHardware_3D(ishower, thisPanel, wallClampType(), mShowerUnit.PanelEdges.LeftEdge, vClampEdge, mShowerUnit.PanelEdges.TopEdge, fab)
                If (twoWallOneBtm Or twoWallTwoBtm) AndAlso thisPanel.pHeight2 > vClampEdge * 3 Then
                    If isLevelPanel(thisPanel.pType) OrElse (isButtressPanel(thisPanel.pType) AndAlso Not isNotchPanel(thisPanel.pType)) Then
                        AddHardware_3D(ishower, thisPanel, wallClampType(), mShowerUnit.PanelEdges.LeftEdge, vClampEdge, mShowerUnit.PanelEdges.BtmEdge, fab)
                    ElseIf isButtressPanel(thisPanel.pType) AndAlso isNotchPanel(thisPanel.pType) Then
                        AddHardware_3D(ishower, thisPanel, wallClampType(), mShowerUnit.PanelEdges.LeftEdge, vClampEdge, mShowerUnit.PanelEdges.S1Edge, fab)
                    ElseIf isDoubleNotch(thisPanel.pType) Then
                        AddHardware_3D(ishower, thisPanel, wallClampType(), mShowerUnit.PanelEdges.LeftEdge, vClampEdge, mShowerUnit.PanelEdges.S2Edge, fab)
                    ElseIf Not isButtressPanel(thisPanel.pType) AndAlso isNotchPanel(thisPanel.pType) Then
                        AddHardware_3D(ishower, thisPanel, wallClampType(), mShowerUnit.PanelEdges.LeftEdge, vClampEdge, mShowerUnit.PanelEdges.S1Edge, fab)
                    End If
                End If
            End If
            ' Mirror for the right wall: lastPanelRight on a right panel, or a trapped left panel,
            ' gets RightEdge clamps under the same height rule.
            If thisPanel.lastPanelRight And thisPanel.pIndex > -1 AndAlso
                            (thisPanel.pLocation = m3dPanel.iLoc.iRight OrElse
                            (thisPanel.pLocation = m3dPanel.iLoc.iLeft And thisPanel.isTrapped)) Then
                AddHardware_3D(ishower, thisPanel, wallClampType(), mShowerUnit.PanelEdges.RightEdge, vClampEdge, mShowerUnit.PanelEdges.TopEdge, fab)
                If (twoWallOneBtm Or twoWallTwoBtm) AndAlso thisPanel.pHeight2 > vClampEdge * 3 Then
                    If isLevelPanel(thisPanel.pType) OrElse (isButtressPanel(thisPanel.pType) AndAlso Not isNotchPanel(thisPanel.pType)) Then
                        AddHardware_3D(ishower, thisPanel, wallClampType(), mShowerUnit.PanelEdges.RightEdge, vClampEdge, mShowerUnit.PanelEdges.BtmEdge, fab)
                    ElseIf isButtressPanel(thisPanel.pType) AndAlso isNotchPanel(thisPanel.pType) Then
                        AddHardware_3D(ishower, thisPanel, wallClampType(), mShowerUnit.PanelEdges.RightEdge, vClampEdge, mShowerUnit.PanelEdges.S1Edge, fab)
                    ElseIf isDoubleNotch(thisPanel.pType) Then
                        AddHardware_3D(ishower, thisPanel, wallClampType(), mShowerUnit.PanelEdges.RightEdge, vClampEdge, mShowerUnit.PanelEdges.S2Edge, fab)
                    ElseIf Not isButtressPanel(thisPanel.pType) AndAlso isNotchPanel(thisPanel.pType) Then
                        AddHardware_3D(ishower, thisPanel, wallClampType(), mShowerUnit.PanelEdges.RightEdge, vClampEdge, mShowerUnit.PanelEdges.S1Edge, fab)
                    End If
                End If
            End If
        End If
        ' With a sleeve top and no wall style, the end panel gets a SleeveOverW on the top, 0.5 in
        ' from its wall edge; eraseWallClamps removes exactly this kind of entry.
        If atTop = m3dPanel.PanelStyles.Sleeve And atWall = m3dPanel.PanelStyles.none Then
            If (thisPanel.pLocation = m3dPanel.iLoc.iLeft AndAlso thisPanel.lastPanelLeft AndAlso thisPanel.pIndex > -1) Then
                AddHardware_3D(ishower, thisPanel, mShowerUnit.pnlHardwareTypes.SleeveOverW, mShowerUnit.PanelEdges.TopEdge, 0.5, mShowerUnit.PanelEdges.LeftEdge, fab)
            ElseIf (thisPanel.pLocation = m3dPanel.iLoc.iRight AndAlso thisPanel.lastPanelRight) And thisPanel.pIndex > -1 Then
                AddHardware_3D(ishower, thisPanel, mShowerUnit.pnlHardwareTypes.SleeveOverW, mShowerUnit.PanelEdges.TopEdge, 0.5, mShowerUnit.PanelEdges.RightEdge, fab)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Example with the defaults: 20 gives 3, 24 and 29.9 give 4, and 30 gives 6. The three tests
    ''' do not overlap, so only one of them sets the result.
    ''' </summary>
    Public Function ClampStepover(pwidth As Single) As Single
        If pwidth < hClampMin2 Then ClampStepover = hClampEdge1
        If pwidth >= hClampMin2 And pwidth < hClampMin3 Then ClampStepover = hClampEdge2
        If pwidth >= hClampMin3 Then ClampStepover = hClampEdge3
    End Function
    ''' <summary>
    ''' Finds catalogue rows matching the current hinge/pivot, standard/heavy, model and back plate
    ''' selections, picks one, stores its part, colours and cutout in hingePart, hingeColors and
    ''' hingeFab, and returns a two-line description. Errors during the scan are caught, and
    ''' whatever was gathered by then is used.
    ''' </summary>
    Public Function lookupHingeInfo() As String
        Dim sa(-1) As String
        Dim part As String = ""
        Dim series As String = ""
        Dim hngIdx As Integer = -1
        ' These hold two slots each and are paired by index with sa.
        Dim sa1(1) As String
        Dim sa2(1) As String
        Dim sa3(1) As String
        Dim IsAlt(1) As Boolean
        hingeHasAdj = False
        hingeHasAlt = False
        Try
            With cfgForm
                For rw = 0 To UBound(hinges, 1)
                    If hinges(rw, 2) = cfgCtl("cmbHingePivot").SelectedItem And
                        hinges(rw, 3) = cfgCtl("cmbStdHeavy").SelectedItem Then
                        ' readSeriesStyle puts the model text before " / " into part and the text
                        ' after it into series, and columns 1 and 4 are compared with those.
                        readSeriesStyle(part, series)
                        If hinges(rw, 1) = part And hinges(rw, 4) = series And
                                hinges(rw, 5) = cfgCtl("cmbBackPlate").SelectedItem Then
                            hngIdx = hngIdx + 1
                            ReDim Preserve sa(hngIdx)
                            sa1(hngIdx) = hinges(rw, 0)
                            sa2(hngIdx) = readHingeColors(hinges, rw)
                            IsAlt(hngIdx) = hinges(rw, 10) <> ""
                            ' The cutout stored is column 8 normally and column 10 when ckAlt is
                            ' checked. IIf reads both columns either way.
                            sa3(hngIdx) = IIf(cfgCtl("ckAlt").Checked = False, hinges(rw, 8), hinges(rw, 10))
                            sa(hngIdx) = hinges(rw, 0) & " - Default Cutout: " & hinges(rw, 7) & "(" & hinges(rw, 8) & ") " & vbNewLine & "Alternate Cutout: " & hinges(rw, 9) & "(" & hinges(rw, 10) & ") "
                        End If
                    End If
                Next
            End With
        Catch ex As Exception
        End Try
        ' Adjustment is offered when the door hangs on glass hinges only and none sits at 90
        ' degrees. Otherwise it is offered when two catalogue rows matched.
        If hasGTGhinge() AndAlso Not hasGTWhinge() And countGTG90_hinge() = 0 Then
            hingeHasAdj = True
        Else
            hingeHasAdj = sa.Length > 1
        End If
        If sa.Length = 1 Then
            hingePart = sa1(0)
            hingeColors = sa2(0)
            hingeFab = sa3(0)
            hingeHasAlt = IsAlt(0)
            Return sa(0)
        ElseIf sa.Length > 1 Then
            ' adj1 is 0 when row 0's part contains ADJ and 1 otherwise; adj2 is 0 when row 1's
            ' part contains ADJ and 1 otherwise. Example: row 0 with ADJ and row 1 without gives
            ' adj1 0 and adj2 1, and ckAdj then chooses between them.
            Dim adj1 As Integer = IIf(InStr(sa1(0), "ADJ") > 0, 0, 1)
            Dim adj2 As Integer = IIf(InStr(sa1(1), "ADJ") > 0, 0, 1)
            If cfgCtl("ckAdj").Checked Then
                hingePart = sa1(adj1)
                hingeColors = sa2(adj1)
                hingeFab = sa3(adj1)
                hingeHasAlt = IsAlt(adj1)
                Return sa(adj1)
            Else
                hingePart = sa1(adj2)
                hingeColors = sa2(adj2)
                hingeFab = sa3(adj2)
                hingeHasAlt = IsAlt(adj2)
                Return sa(adj2)
            End If
        Else
            ' With no match the result is empty text, and hingePart, hingeColors and hingeFab keep
            ' their earlier values.
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Example: "AB / CD" gives series AB and style CD, since the text is cut at the space before
    ''' the slash and the style starts two characters after the series. A Nothing selection leaves
    ''' both arguments unchanged.
    ''' </summary>
    Public Sub readSeriesStyle(ByRef series As String, ByRef style As String)
        Dim wk As String = cfgCtl("cmbHngPivModel").SelectedItem
        If wk Is Nothing Then Exit Sub
        series = Left(wk, InStr(wk, " / ")).Trim
        style = Mid(wk, Len(series) + 3, Len(wk)).Trim
    End Sub
    ''' <summary>
    ''' Each X flag appends ", name", and Mid from position 3 strips the leading comma and space.
    ''' Example: flags in columns 13 and 17 give "Silver, Matte Black"; no flags give empty text.
    ''' </summary>
    Public Function readHingeColors(ByVal rec As String(,), ByVal i As Integer) As String
        Dim s As String = ""
        If rec(i, 13) = "X" Then s = s & ", Silver"
        If rec(i, 14) = "X" Then s = s & ", Brushed Nickel"
        If rec(i, 15) = "X" Then s = s & ", Oil-Rubbed Bronze"
        If rec(i, 16) = "X" Then s = s & ", Polished Nickel"
        If rec(i, 17) = "X" Then s = s & ", Matte Black"
        If rec(i, 18) = "X" Then s = s & ", Brushed Bronze"
        If rec(i, 19) = "X" Then s = s & ", Satin Brass"
        Return Mid(s, 3)
    End Function
    ''' <summary>
    ''' Returns True at the first filled pDims entry that is 0.5 thick in one of the listed glass
    ''' names. Empty slots are skipped, and if nothing matches the function ends without a Return,
    ''' giving False.
    ''' </summary>
    Public Function HasGlassNotAvailableInHalfInch() As Boolean
        For i = 0 To UBound(Shower.pDims)
            If Not Shower.pDims(i) Is Nothing Then
                If Shower.pDims(i).pThick = 0.5 And Shower.pDims(i).pGlColor = "Rain" Then Return True
                If Shower.pDims(i).pThick = 0.5 And Shower.pDims(i).pGlColor = "Grey" Then Return True
                If Shower.pDims(i).pThick = 0.5 And Shower.pDims(i).pGlColor = "Glue Chip" Then Return True
                If Shower.pDims(i).pThick = 0.5 And Shower.pDims(i).pGlColor = "Droplets" Then Return True
                If Shower.pDims(i).pThick = 0.5 And Shower.pDims(i).pGlColor = "Satin Etched Low Iron" Then Return True
            End If
        Next
    End Function
    ''' <summary>
    ''' Returns True at the first filled entry with one of the listed thickness and colour pairs; if
    ''' nothing matches it gives False.
    ''' </summary>
    Public Function HasGlassNotAvailableInPO() As Boolean
        For i = 0 To UBound(Shower.pDims)
            If Not Shower.pDims(i) Is Nothing Then
                If Shower.pDims(i).pThick = 0.375 And Shower.pDims(i).pGlColor = "Satin Etched Low Iron" Then Return True
                If Shower.pDims(i).pThick = 0.375 And Shower.pDims(i).pGlColor = "Low Iron Shower Guard" Then Return True
                If Shower.pDims(i).pThick = 0.5 And Shower.pDims(i).pGlColor = "Low Iron Shower Guard" Then Return True
            End If
        Next
    End Function
    ''' <summary>
    ''' Thickness is not checked here; any filled entry in one of the three colours gives True.
    ''' </summary>
    Public Function HasGlassNotAvailableInNC() As Boolean
        For i = 0 To UBound(Shower.pDims)
            If Not Shower.pDims(i) Is Nothing Then
                If Shower.pDims(i).pGlColor = "Grey" Then Return True
                If Shower.pDims(i).pGlColor = "Glue Chip" Then Return True
                If Shower.pDims(i).pGlColor = "Droplets" Then Return True
            End If
        Next
    End Function
    ''' <summary>
    ''' Splits the cutout text on commas and requires two relations: position 0 plus half of
    ''' position 1 equals position 3, and position 2 plus position 1 equals position 4. Example:
    ''' 1.5, 0.5, 2, 1.75, 2.5 passes, since 1.5 + 0.25 = 1.75 and 2 + 0.5 = 2.5.
    ''' </summary>
    Public Function isSquareCutout(detail As mShowerUnit.cutoutDetails) As Boolean
        Dim wk() As String = Split(mShowerUnit.getCutoutDetails(detail), ",")
        If dbl(wk(0)) + dbl(wk(1)) / 2 = dbl(wk(3)) And dbl(wk(2)) + dbl(wk(1)) = dbl(wk(4)) Then Return True
        Return False
    End Function
    ''' <summary>
    ''' The first test is the same as in isSquareCutout; the second needs position 2 plus position 1
    ''' to exceed position 4. Example: 1.5, 0.5, 2.25, 1.75, 2.5 gives 2.75 &gt; 2.5, so the result
    ''' is True.
    ''' </summary>
    Public Function isSideEarCutout(detail As mShowerUnit.cutoutDetails) As Boolean
        Dim wk() As String = Split(mShowerUnit.getCutoutDetails(detail), ",")
        If dbl(wk(0)) + dbl(wk(1)) / 2 = dbl(wk(3)) And dbl(wk(2)) + dbl(wk(1)) > dbl(wk(4)) Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Without panels the answer is False whatever the styles. Otherwise a Hi or Low style on the
    ''' bottom, wall or top gives True.
    ''' </summary>
    Public Function hasUchannel() As Boolean
        If hasPanels() = False Then
            Return False
        ElseIf atBtm = m3dPanel.PanelStyles.Hi Or atBtm = m3dPanel.PanelStyles.Low Then
            Return True
        ElseIf atWall = m3dPanel.PanelStyles.Hi Or atWall = m3dPanel.PanelStyles.Low Then
            Return True
        ElseIf atTop = m3dPanel.PanelStyles.Hi Or atTop = m3dPanel.PanelStyles.Low Then
            Return True
        Else : Return False
        End If
    End Function
    ''' <summary>
    ''' The hinge edge is read from the door's first hinge. The result is True when the slot-0 panel
    ''' on that edge carries fewer hinges than the door, for example 2 against 3. A hinge edge with
    ''' no panel slot, or a door type other than Hinge, gives False.
    ''' </summary>
    Public Function hasGTWhinge() As Boolean
        If DoorPanel IsNot Nothing AndAlso DoorPanel.mHinges.Length > 0 AndAlso DrType = DrTypes.Hinge Then
            If DoorPanel.mHinges(0).mHingeLocation = mShowerUnit.PanelEdges.LeftEdge AndAlso Not LeftPanel(0) Is Nothing Then
                Return LeftPanel(0).mHinges.Length < DoorPanel.mHinges.Length
            ElseIf DoorPanel.mHinges(0).mHingeLocation = mShowerUnit.PanelEdges.RightEdge AndAlso Not RightPanel(0) Is Nothing Then
                Return RightPanel(0).mHinges.Length < DoorPanel.mHinges.Length
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' True when the slot-0 panel on the door's hinge edge carries any hinge at all.
    ''' </summary>
    Public Function hasGTGhinge() As Boolean
        If DoorPanel IsNot Nothing AndAlso DoorPanel.mHinges.Length > 0 AndAlso DrType = DrTypes.Hinge Then
            If DoorPanel.mHinges(0).mHingeLocation = mShowerUnit.PanelEdges.LeftEdge AndAlso Not LeftPanel(0) Is Nothing Then
                Return LeftPanel(0).mHinges.Length > 0
            ElseIf DoorPanel.mHinges(0).mHingeLocation = mShowerUnit.PanelEdges.RightEdge AndAlso Not RightPanel(0) Is Nothing Then
                Return RightPanel(0).mHinges.Length > 0
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Counts the clamps on the hinge-side slot-0 panel by edge; LeftEdge counts as the wall edge
    ''' on a left panel and RightEdge on a right one. True requires a full-height inline panel with
    ''' exactly one top clamp, one bottom clamp and none on that edge, and either no wall style or a
    ''' panel that is not last on its side. Every other path reaches the end and gives False.
    ''' </summary>
    Public Function hingesOffInlineWithOnlyOneClampTopAndBottom() As Boolean
        Dim clampCTtop As Integer
        Dim clampCTbtm As Integer
        Dim clampCTwall As Integer
        If DoorPanel IsNot Nothing AndAlso DoorPanel.mHinges.Length > 0 AndAlso DrType = DrTypes.Hinge Then
            If DoorPanel.mHinges(0).mHingeLocation = mShowerUnit.PanelEdges.LeftEdge AndAlso Not LeftPanel(0) Is Nothing Then
                If isFullheightInline(LeftPanel(0)) Then
                    For i = 0 To LeftPanel(0).mClamps.Length - 1
                        If LeftPanel(0).mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.TopEdge Then clampCTtop = clampCTtop + 1
                        If LeftPanel(0).mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.BtmEdge Then clampCTbtm = clampCTbtm + 1
                        If LeftPanel(0).mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.LeftEdge Then clampCTwall = clampCTwall + 1
                    Next
                    If clampCTtop = 1 And clampCTbtm = 1 And clampCTwall = 0 And
                        (atWall = m3dPanel.PanelStyles.none OrElse Not LeftPanel(0).lastPanelLeft) Then
                        Return True
                    Else
                    End If
                Else
                End If
            ElseIf DoorPanel.mHinges(0).mHingeLocation = mShowerUnit.PanelEdges.RightEdge AndAlso Not RightPanel(0) Is Nothing Then
                If isFullheightInline(RightPanel(0)) Then
                    For i = 0 To RightPanel(0).mClamps.Length - 1
                        If RightPanel(0).mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.TopEdge Then clampCTtop = clampCTtop + 1
                        If RightPanel(0).mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.BtmEdge Then clampCTbtm = clampCTbtm + 1
                        If RightPanel(0).mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.RightEdge Then clampCTwall = clampCTwall + 1
                    Next
                    If clampCTtop = 1 And clampCTbtm = 1 And clampCTwall = 0 And
                        (atWall = m3dPanel.PanelStyles.none OrElse Not RightPanel(0).lastPanelRight) Then
                        Return True
                    Else
                    End If
                Else
                End If
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' True when the hinge-side panel meets the door at an angle other than 0, 90 or 135 in
    ''' absolute value, such as -150. A hinge edge without a panel slot reaches the end and gives
    ''' False.
    ''' </summary>
    Public Function adjGTG_hinge() As Boolean
        If DoorPanel IsNot Nothing AndAlso DoorPanel.mHinges.Length > 0 AndAlso DrType = DrTypes.Hinge Then
            If DoorPanel.mHinges(0).mHingeLocation = mShowerUnit.PanelEdges.LeftEdge AndAlso Not LeftPanel(0) Is Nothing Then
                Select Case Math.Abs(LeftPanel(0).pAngle)
                    Case 0, 90, 135
                        Return False
                    Case Else
                        Return True
                End Select
            ElseIf DoorPanel.mHinges(0).mHingeLocation = mShowerUnit.PanelEdges.RightEdge AndAlso Not RightPanel(0) Is Nothing Then
                Select Case Math.Abs(RightPanel(0).pAngle)
                    Case 0, 90, 135
                        Return False
                    Case Else
                        Return True
                End Select
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Example: count 3 with two hinges on the panel gives 1; with no panel on that edge the count
    ''' comes back unchanged. Unlike the countGTG functions, the edge is passed in instead of read
    ''' from HngLoc.
    ''' </summary>
    Public Function countGTW_hinge(hngloc As mShowerUnit.PanelEdges, count As Integer) As Integer
        If hngloc = mShowerUnit.PanelEdges.LeftEdge AndAlso Not LeftPanel(0) Is Nothing Then
            If count = LeftPanel(0).mHinges.Length Then
                Return 0
            Else
                Return count - LeftPanel(0).mHinges.Length
            End If
        ElseIf hngloc = mShowerUnit.PanelEdges.RightEdge AndAlso Not RightPanel(0) Is Nothing Then
            If count = RightPanel(0).mHinges.Length Then
                Return 0
            Else
                Return count - RightPanel(0).mHinges.Length
            End If
        Else
            Return count
        End If
    End Function
    ''' <summary>
    ''' Returns the panel's hinge count when its absolute angle is exactly 135; an empty count or
    ''' any other angle reaches the end and gives 0.
    ''' </summary>
    Public Function countGTG135_hinge() As Integer
        If HngLoc = mShowerUnit.PanelEdges.LeftEdge AndAlso Not LeftPanel(0) Is Nothing Then
            If LeftPanel(0).mHinges.Length > 0 AndAlso Math.Abs(LeftPanel(0).pAngle) = 135 Then
                Return LeftPanel(0).mHinges.Length
            Else
            End If
        ElseIf HngLoc = mShowerUnit.PanelEdges.RightEdge AndAlso Not RightPanel(0) Is Nothing Then
            If RightPanel(0).mHinges.Length > 0 AndAlso Math.Abs(RightPanel(0).pAngle) = 135 Then
                Return RightPanel(0).mHinges.Length
            Else
            End If
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Same as countGTG135_hinge, but for an absolute angle of exactly 90.
    ''' </summary>
    Public Function countGTG90_hinge() As Integer
        If HngLoc = mShowerUnit.PanelEdges.LeftEdge AndAlso Not LeftPanel(0) Is Nothing Then
            If LeftPanel(0).mHinges.Length > 0 AndAlso Math.Abs(LeftPanel(0).pAngle) = 90 Then
                Return LeftPanel(0).mHinges.Length
            Else
            End If
        ElseIf HngLoc = mShowerUnit.PanelEdges.RightEdge AndAlso Not RightPanel(0) Is Nothing Then
            If RightPanel(0).mHinges.Length > 0 AndAlso Math.Abs(RightPanel(0).pAngle) = 90 Then
                Return RightPanel(0).mHinges.Length
            Else
            End If
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Matches only a pAngle of exactly 0.
    ''' </summary>
    Public Function countGTG180_hinge() As Integer
        If HngLoc = mShowerUnit.PanelEdges.LeftEdge AndAlso Not LeftPanel(0) Is Nothing Then
            If LeftPanel(0).mHinges.Length > 0 AndAlso LeftPanel(0).pAngle = 0 Then
                Return LeftPanel(0).mHinges.Length
            Else
            End If
        ElseIf HngLoc = mShowerUnit.PanelEdges.RightEdge AndAlso Not RightPanel(0) Is Nothing Then
            If RightPanel(0).mHinges.Length > 0 AndAlso RightPanel(0).pAngle = 0 Then
                Return RightPanel(0).mHinges.Length
            Else
            End If
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Counts the hinges when the angle is none of 0, 90 or 135 in absolute value; any other case
    ''' gives 0.
    ''' </summary>
    Public Function countGTGADJ_hinge() As Integer
        If HngLoc = mShowerUnit.PanelEdges.LeftEdge AndAlso Not LeftPanel(0) Is Nothing Then
            If LeftPanel(0).mHinges.Length > 0 AndAlso
                    LeftPanel(0).pAngle <> 0 AndAlso Math.Abs(LeftPanel(0).pAngle) <> 135 AndAlso Math.Abs(LeftPanel(0).pAngle) <> 90 Then
                Return LeftPanel(0).mHinges.Length
            Else
            End If
        ElseIf HngLoc = mShowerUnit.PanelEdges.RightEdge AndAlso Not RightPanel(0) Is Nothing Then
            If RightPanel(0).mHinges.Length > 0 AndAlso
                    RightPanel(0).pAngle <> 0 AndAlso Math.Abs(RightPanel(0).pAngle) <> 135 AndAlso Math.Abs(RightPanel(0).pAngle) <> 90 Then
                Return RightPanel(0).mHinges.Length
            Else
            End If
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' The result is the absolute angle, with 0 read as 180 and anything strictly between 90 and
    ''' 180 snapped to 135. Example: -150 gives 135, 60 stays 60 and 90 stays 90. No panel on the
    ''' edge gives 0.
    ''' </summary>
    Public Function getGTG_hingeAngle(hngloc As mShowerUnit.PanelEdges) As Integer
        If hngloc = mShowerUnit.PanelEdges.LeftEdge AndAlso Not LeftPanel(0) Is Nothing Then
            getGTG_hingeAngle = Math.Abs(LeftPanel(0).pAngle)
            If getGTG_hingeAngle = 0 Then getGTG_hingeAngle = 180
            If getGTG_hingeAngle > 90 AndAlso getGTG_hingeAngle < 180 Then getGTG_hingeAngle = 135
            Return getGTG_hingeAngle
        ElseIf hngloc = mShowerUnit.PanelEdges.RightEdge AndAlso Not RightPanel(0) Is Nothing Then
            getGTG_hingeAngle = Math.Abs(RightPanel(0).pAngle)
            If getGTG_hingeAngle = 0 Then getGTG_hingeAngle = 180
            If getGTG_hingeAngle > 90 AndAlso getGTG_hingeAngle < 180 Then getGTG_hingeAngle = 135
            Return getGTG_hingeAngle
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' True only when slot 0 on the handle side is filled, inline and full height.
    ''' </summary>
    Public Function doorStrikesFullHeightInline() As Boolean
        If optHandleLocation = m3dPanel.iLoc.iLeft Then
            If LeftPanel(0) IsNot Nothing Then
                If isInline(LeftPanel(0).pAngle) And isFullheightPanel(LeftPanel(0).pType) Then Return True
            End If
        ElseIf optHandleLocation = m3dPanel.iLoc.iRight Then
            If RightPanel(0) IsNot Nothing Then
                If isInline(RightPanel(0).pAngle) And isFullheightPanel(RightPanel(0).pType) Then Return True
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' The transom over the door ends on a return: the first panel of either side meets the door
    ''' at an angle.
    ''' </summary>
    Public Function meetsReturnPanel() As Boolean
        If LeftPanel(0) IsNot Nothing AndAlso Not isInline(LeftPanel(0).pAngle) Then Return True
        If RightPanel(0) IsNot Nothing AndAlso Not isInline(RightPanel(0).pAngle) Then Return True
        Return False
    End Function
    ''' <summary>
    ''' The hinge detent is made for the house hinges only, not for hinges the customer supplies.
    ''' </summary>
    Public Function Detent_non_QE_Hinges() As Boolean
        ' True only when both the detent and customer hinge options are set and the unit has a
        ' door.
        Return optDetentHinge AndAlso optCustHinge AndAlso Not noDoor
    End Function
    ''' <summary>
    ''' True when the handle side has no slot-0 panel. A handle location other than left or right
    ''' gives False.
    ''' </summary>
    Public Function doorStrikesWall() As Boolean
        If optHandleLocation = m3dPanel.iLoc.iLeft Then
            If LeftPanel(0) Is Nothing Then Return True
        ElseIf optHandleLocation = m3dPanel.iLoc.iRight Then
            If RightPanel(0) Is Nothing Then Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Clamp, Clip, Hi and Low tops give True; Sleeve, none and any other style give False.
    ''' </summary>
    Public Function doorToSoffit() As Boolean
        If atTop = m3dPanel.PanelStyles.Clamp Then
            Return True
        ElseIf atTop = m3dPanel.PanelStyles.Clip Then
            Return True
        ElseIf atTop = m3dPanel.PanelStyles.Hi Then
            Return True
        ElseIf atTop = m3dPanel.PanelStyles.Low Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' True only for a pivot door under a sleeve top or no top.
    ''' </summary>
    Public Function PivotGTW() As Boolean
        If DrType = DrTypes.Pivot Then
            If atTop = m3dPanel.PanelStyles.Sleeve Then Return True
            If atTop = m3dPanel.PanelStyles.none Then Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' With ckHandleLeft checked the right slot-0 panel is examined, otherwise the left one. Any
    ''' top-edge clamp there, or an empty slot, gives False. A panel present with no top clamp,
    ''' including one with an empty mClamps, gives True.
    ''' </summary>
    Public Function missingHingeSideSoffitClamp() As Boolean
        If cfgCtl("ckHandleLeft").Checked And Not RightPanel(0) Is Nothing Then
            For i = 0 To UBound(RightPanel(0).mClamps)
                If RightPanel(0).mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.TopEdge Then
                    Return False
                End If
            Next
        ElseIf cfgCtl("ckHandleLeft").Checked And RightPanel(0) Is Nothing Then
            Return False
        ElseIf Not LeftPanel(0) Is Nothing Then
            For i = 0 To UBound(LeftPanel(0).mClamps)
                If LeftPanel(0).mClamps(i).mHardwareLocation = mShowerUnit.PanelEdges.TopEdge Then
                    Return False
                End If
            Next
        ElseIf LeftPanel(0) Is Nothing Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' True for the four customer-supplied handle choices; every other DrHandle gives False.
    ''' </summary>
    Public Function customerSuppliedHandle() As Boolean
        If optHandle = mPacific.DrHandle.custPull Then
            Return True
        ElseIf optHandle = DrHandle.custKnob Then
            Return True
        ElseIf optHandle = DrHandle.custTbar Then
            Return True
        ElseIf optHandle = DrHandle.custCombo Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Appends one line per problem to e and, if anything was added, a closing hint. Hardware is
    ''' read from Shower.pDims at each panel's pi index, not from the slot's own mHardware.
    ''' </summary>
    Public Sub reviewDuplicateClamps(ByRef e As String)
        '- Review for duplicate parts
        Dim initialLength As Integer = e.Length
        For i = 0 To UBound(LeftPanel)
            If Not LeftPanel(i) Is Nothing Then
                Dim array1() As mShowerUnit.pnlHardwareParam = Shower.pDims(LeftPanel(i).pi).mHardware
                ' The same array is passed twice, and ReviewClamps starts g at f + 1, so each pair
                ' within one panel is compared once.
                Dim array2() As mShowerUnit.pnlHardwareParam = Shower.pDims(LeftPanel(i).pi).mHardware
                ReviewClamps(e, array1, array2, "Left Panel", i)
                ReviewClamp_Min_Max(e, array1, "Left Panel", i)
            End If
            If Not RightPanel(i) Is Nothing Then
                Dim array1() As mShowerUnit.pnlHardwareParam = Shower.pDims(RightPanel(i).pi).mHardware
                Dim array2() As mShowerUnit.pnlHardwareParam = Shower.pDims(RightPanel(i).pi).mHardware
                ReviewClamps(e, array1, array2, "Right Panel", i)
                ReviewClamp_Min_Max(e, array1, "Right Panel", i)
            End If
        Next
        ' Comparing against the starting length keeps messages already in e from triggering the
        ' hint.
        If e.Length > initialLength Then
            e = e & "! Review Manual Clamps or turn off Auto Clamps" & vbNewLine
        End If
    End Sub
    ''' <summary>
    ''' Entries with the same type, edge and reference edge whose offsets lie within 2 of each
    ''' other, ends included, are duplicates. Example: 6 and 7.5 are flagged, 6 and 8.5 are not. The
    ''' message gives a 1-based panel number and writes the offset through Frac with an inch mark.
    ''' </summary>
    Private Sub ReviewClamps(ByRef e As String, set1() As mShowerUnit.pnlHardwareParam, set2() As mShowerUnit.pnlHardwareParam, panelN As String, i As Integer)
        For f = 0 To UBound(set1)
            For g = f + 1 To UBound(set2)
                If set1(f).mHardwareType = set2(g).mHardwareType Then
                    If set1(f).mHardwareLocation = set2(g).mHardwareLocation Then
                        If set1(f).mOffsetFrom = set2(g).mOffsetFrom Then
                            If set1(f).mHardwareOffset <= set2(g).mHardwareOffset + 2 AndAlso
                                set1(f).mHardwareOffset >= set2(g).mHardwareOffset - 2 Then
                                e = e & String.Format("! Multiple Clamps in same location: {0}({1}) ", panelN, i + 1) & set2(g).mHardwareLocation.ToString &
                                    " " & Frac(set2(g).mHardwareOffset) & """ from " & set2(g).mOffsetFrom.ToString & vbNewLine
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Only Clamp and GTG entries are checked. lastEdge is the length of the edge the entry sits
    ''' on, and an entry is flagged when it lies under 1.5 from its reference end or within 1.5 of
    ''' the far end.
    ''' </summary>
    Private Sub ReviewClamp_Min_Max(ByRef e As String, set1() As mShowerUnit.pnlHardwareParam, panelN As String, i As Integer)
        For f = 0 To UBound(set1)
            If set1(f).mHardwareType = mShowerUnit.pnlHardwareTypes.Clamp Or set1(f).mHardwareType = mShowerUnit.pnlHardwareTypes.GTG Then
                Dim lastEdge As Single = 0
                ' A panel without glassLite ends the whole check for that panel as soon as its
                ' first Clamp or GTG is reached.
                If panelN = "Left Panel" AndAlso LeftPanel(i).glassLite Is Nothing Then Exit Sub
                If panelN = "Right Panel" AndAlso RightPanel(i).glassLite Is Nothing Then Exit Sub
                ' Side edges use different heights by side: on a left panel, LeftEdge uses
                ' Leftheight and RightEdge uses panelHeight; on a right panel, LeftEdge uses
                ' panelHeight and RightEdge uses rightheight. An edge not listed leaves lastEdge
                ' at 0, so any entry there is flagged.
                If set1(f).mHardwareLocation = mShowerUnit.PanelEdges.LeftEdge Then
                    If panelN = "Left Panel" Then lastEdge = LeftPanel(i).glassLite.panel.Leftheight
                    If panelN = "Right Panel" Then lastEdge = RightPanel(i).glassLite.panel.panelHeight
                ElseIf set1(f).mHardwareLocation = mShowerUnit.PanelEdges.RightEdge Then
                    If panelN = "Left Panel" Then lastEdge = LeftPanel(i).glassLite.panel.panelHeight
                    If panelN = "Right Panel" Then lastEdge = RightPanel(i).glassLite.panel.rightheight
                ElseIf set1(f).mHardwareLocation = mShowerUnit.PanelEdges.R1Edge Then
                    If panelN = "Left Panel" Then lastEdge = LeftPanel(i).glassLite.panel.rise1
                    If panelN = "Right Panel" Then lastEdge = RightPanel(i).glassLite.panel.rise1
                ElseIf set1(f).mHardwareLocation = mShowerUnit.PanelEdges.S1Edge Then
                    If panelN = "Left Panel" Then lastEdge = LeftPanel(i).glassLite.panel.seat1
                    If panelN = "Right Panel" Then lastEdge = RightPanel(i).glassLite.panel.seat1
                ElseIf set1(f).mHardwareLocation = mShowerUnit.PanelEdges.R2Edge Then
                    If panelN = "Left Panel" Then lastEdge = LeftPanel(i).glassLite.panel.rise2
                    If panelN = "Right Panel" Then lastEdge = RightPanel(i).glassLite.panel.rise2
                ElseIf set1(f).mHardwareLocation = mShowerUnit.PanelEdges.S2Edge Then
                    If panelN = "Left Panel" Then lastEdge = LeftPanel(i).glassLite.panel.seat2
                    If panelN = "Right Panel" Then lastEdge = RightPanel(i).glassLite.panel.seat2
                ElseIf set1(f).mHardwareLocation = mShowerUnit.PanelEdges.TopEdge Then
                    If panelN = "Left Panel" Then lastEdge = LeftPanel(i).glassLite.panel.topwidth
                    If panelN = "Right Panel" Then lastEdge = RightPanel(i).glassLite.panel.topwidth
                ElseIf set1(f).mHardwareLocation = mShowerUnit.PanelEdges.BtmEdge Then
                    If panelN = "Left Panel" Then lastEdge = LeftPanel(i).glassLite.panel.panelwidth
                    If panelN = "Right Panel" Then lastEdge = RightPanel(i).glassLite.panel.panelwidth
                End If
                ' Example: a bottom edge of panelwidth 30 with an offset of 29 gives 29 + 1.5 =
                ' 30.5 > 30, so it is flagged; an offset of 1 is flagged as too near the start.
                Dim minEdge As Single = 1.5
                If set1(f).mHardwareOffset < minEdge Or set1(f).mHardwareOffset + minEdge > lastEdge Then
                    e = e & String.Format("! Clamps position too close to edge : {0}({1}) {2}", panelN, i + 1, vbNewLine)
                End If
            End If
        Next
    End Sub
End Module
