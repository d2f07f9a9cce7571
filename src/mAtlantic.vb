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
End Module
