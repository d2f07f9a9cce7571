' Holds the drawing data for a shower enclosure: a shower record with its panel lists and finish
' choices, a per-panel record of sizes, outages and hardware, and the enums those fields use.
' Creating a PanelDims with a type and location appends it to the matching list on the shared
' Shower object. The neighbour queries then walk those lists outward from the door: index 0 sits
' beside the door and each following index is one panel further out. Outage text is split into
' wall, slope and distance fields, and topWidth sums the numeric outages with width and seats.
Partial Public Module m3dPanel

#Region " Shower Drawing Data"

    Public Class tShower
        Public handle() As array3D = {}
        Public block() As array3D = {}
        Public roller() As array3D = {}
        ''' <summary>
        ''' DoorHeight searches this list rather than Door, and the constructor never adds to it.
        ''' </summary>
        Public pDims() As PanelDims = {}
        ''' <summary>
        ''' Each list starts as an empty array, so UBound is -1 and the first panel the PanelDims
        ''' constructor appends lands at index 0.
        ''' </summary>
        Public Door() As PanelDims = {}
        Public Transom() As PanelDims = {}
        Public LeftOfDoor() As PanelDims = {}
        Public RightOfDoor() As PanelDims = {}
        Public Color As pHdColor
        Public Glass As pGlColor
        Public GWght As pGlWeight
        Public NORREVO As Boolean
        Public Jamb As Boolean
        Public Strike As Boolean
        Public Thold As Boolean
    End Class
    ''' <summary>
    ''' One panel's geometry, outage settings, hardware lists and drawing positions, plus lookups of
    ''' its neighbours in the Shower lists.
    ''' </summary>
    Public Class PanelDims
        Public pane As array3D
        Public pi As Integer
        Public pType As panelTypes
        Public pLocation As iLoc
        Public pName As String
        Public pThick As Single
        Public pGlColor As String
        Public pIndex As Integer
        Public pWidth As Single
        Public pHeight As Single
        Public pHeight2 As Single
        Public uHeight As Single
        Public pTransW As Single
        Public pTransH As Single
        Public pBeauty As Single
        Public pBeauty2 As Single
        Public pRise1 As Single
        Public pSeat1 As Single
        Public pRise2 As Single
        Public pSeat2 As Single
        Public tCenter As Single
        Public levelS1, levelL1, levelL2, levelL3 As String
        Public plumbR1, plumbR2 As String
        ''' <summary>
        ''' Numeric copy of plumbLW that setLeftOutage refreshes on every call, so it stays in step
        ''' with the text.
        ''' </summary>
        Public plumbLW_v As Single
        Public plumbLW As String
        Public plumbLS As String
        Public plumbLD As String
        Public plumbRW_v As Single
        Public plumbRW As String
        Public plumbRS As String
        Public plumbRD As String
        Public pStep As Integer
        Public pAngle As Integer
        Public pADJ As Boolean
        Public tAngle As Integer
        Public sMiter As String
        Public lastPanelLeft As Boolean
        Public lastPanelRight As Boolean
        Public isTrapped As Boolean
        Public FabDoor As Boolean
        Public deductForAngledWall As Boolean
        Public AtShowerHead As Boolean
        Public mHardware() As pnlHardwareParam = {}
        Public mHinges() As HingeParam = {}
        Public mHingeLocation As iLoc
        Public mHandles As HandleParam
        Public mTbars As TbarParam
        Public mClamps() As pnlHardwareParam = {}
        Public nextpos As tPosition
        Public thispos As tPosition
        Public glassLite As glsLite

        ''' <summary>
        ''' Returns total width of panel including plumbers outage
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>added 2/15/16</remarks>
        Public Function topWidth() As Single
            ' Adds both wall outages, both seat outages, the width and both seat depths. For
            ' example, with pWidth 30, pSeat1 2, pSeat2 0 and every outage converting to 0, the
            ' result is 32.
            Return dblVOutage(plumbLW) + pWidth + dblVOutage(plumbR1) + pSeat1 + dblVOutage(plumbR2) + pSeat2 + dblVOutage(plumbRW)
        End Function
        Public Sub setLeftOutage(ByVal txt As String, ByVal dist As String)
            If txt = "Plumb" Or _Left(txt, 1) = "I" Or _Left(txt, 1) = "O" Then
                plumbLW = txt
                plumbLS = ""
                plumbLD = "0"
            ElseIf _Left(txt, 1) = "L" Or _Left(txt, 1) = "K" Or _
            _Left(txt, 1) = "U" Then
                ' For "Lxxxx Out 1/2", plumbLS becomes "Lxxxx" and plumbLW becomes "Out 1/2". The
                ' length argument Len(txt) only makes Mid run to the end of the string.
                plumbLW = Mid(txt, 6, Len(txt)).Trim
                plumbLS = Microsoft.VisualBasic.Left(txt, 5)
                plumbLD = dist
            End If
            plumbLW_v = dblVOutage(plumbLW)
        End Sub
        ''' <summary>
        ''' Mirrors setLeftOutage, filling the right-side fields plumbRW, plumbRS, plumbRD and
        ''' plumbRW_v.
        ''' </summary>
        Public Sub setRightOutage(ByVal txt As String, ByVal dist As String)
            If txt = "Plumb" Or _Left(txt, 1) = "I" Or _Left(txt, 1) = "O" Then
                plumbRW = txt
                plumbRS = ""
                plumbRD = "0"
            ElseIf _Left(txt, 1) = "L" Or _Left(txt, 1) = "K" Or _
            _Left(txt, 1) = "U" Then
                plumbRW = Mid(txt, 6, Len(txt)).Trim
                plumbRS = Microsoft.VisualBasic.Left(txt, 5)
                plumbRD = dist
            End If
            plumbRW_v = dblVOutage(plumbRW)
        End Sub
        ''' <summary>
        ''' Formats a signed offset as outage text. For example, -0.25 gives "In " &amp; Frac(0.25),
        ''' 0.5 gives "Out " &amp; Frac(0.5), and 0 gives "". The I/O prefixes are the ones
        ''' setLeftOutage and setRightOutage store whole.
        ''' </summary>
        Public Function In_Out(ByVal val As Single) As String
            If val < 0 Then
                Return "In " & Frac(Math.Abs(val))
            ElseIf val > 0 Then
                Return "Out " & Frac(Math.Abs(val))
            Else
                Return ""
            End If
        End Function

        Public Sub New()

        End Sub
        ''' <summary>
        ''' Registers the new panel on the shared Shower. A door type goes to Door and a transom
        ''' type goes to Transom, whatever the location. Any other type is filed by location, and a
        ''' panel with any other location is kept in none of these lists.
        ''' </summary>
        Public Sub New(ByVal p As panelTypes, ByVal l As iLoc)
            pType = p
            pLocation = l
            Dim b As Integer
            If isDoorPanel(p) Then
                ' Grows the list by one element with ReDim Preserve and stores this instance at
                ' the new last index.
                b = UBound(Shower.Door) + 1
                ReDim Preserve Shower.Door(b)
                Shower.Door(b) = Me
            ElseIf isTransom(p) Then
                b = UBound(Shower.Transom) + 1
                ReDim Preserve Shower.Transom(b)
                Shower.Transom(b) = Me
            ElseIf l = iLoc.iLeft Then
                b = UBound(Shower.LeftOfDoor) + 1
                ReDim Preserve Shower.LeftOfDoor(b)
                Shower.LeftOfDoor(b) = Me
            ElseIf l = iLoc.iRight Then
                b = UBound(Shower.RightOfDoor) + 1
                ReDim Preserve Shower.RightOfDoor(b)
                Shower.RightOfDoor(b) = Me
            End If
        End Sub
        ''' <summary>
        ''' Returns pHeight of the first door-type panel in pDims. If none is found, the function
        ''' ends without a Return and gives Single's default of 0.
        ''' </summary>
        Public Function DoorHeight() As Single
            'finds the door height needed for setting level pos point
            For i As Integer = 0 To UBound(Shower.pDims)
                If isDoorPanel(Shower.pDims(i).pType) Then
                    Return Shower.pDims(i).pHeight
                End If
            Next
        End Function
        ''' <summary>
        ''' For a door, the next panel is LeftOfDoor(0). For the left panel at index i, it is index
        ''' i+1. The loop stops one short of the end so i+1 stays in range. If no match is found,
        ''' the result is the enum default, which is Door.
        ''' </summary>
        Public Function NextTypeLeft() As panelTypes
            'finds the panel type for the next panel left from current panel
            If lastPanelLeft Then Return panelTypes.Wall
            If isDoorPanel(pType) Then
                Return Shower.LeftOfDoor(0).pType
            End If
            For i As Integer = 0 To UBound(Shower.LeftOfDoor) - 1
                If Shower.LeftOfDoor(i) Is Me Then Return Shower.LeftOfDoor(i + 1).pType
            Next
        End Function
        ''' <summary>
        ''' Same walk as NextTypeLeft over RightOfDoor. lastPanelRight makes the wall the neighbour.
        ''' </summary>
        Public Function NextTypeRight() As panelTypes
            'finds the panel type for the next panel right from current panel
            If lastPanelRight Then Return panelTypes.Wall
            If isDoorPanel(pType) Then
                Return Shower.RightOfDoor(0).pType
            End If
            For i As Integer = 0 To UBound(Shower.RightOfDoor) - 1
                If Shower.RightOfDoor(i) Is Me Then Return Shower.RightOfDoor(i + 1).pType
            Next
        End Function
        ''' <summary>
        ''' Only a buttress neighbour reports its rise, read from pRise1. Any other neighbour, or
        ''' the outermost panel, gives 0.
        ''' </summary>
        Public Function NextRiseLeft() As Single
            'finds the panel rise for the next left panel from current panel
            If lastPanelLeft Then Return 0
            If isDoorPanel(pType) Then
                If isButtressPanel(Shower.LeftOfDoor(0).pType) Then Return Shower.LeftOfDoor(0).pRise1
            Else
                For i As Integer = 0 To UBound(Shower.LeftOfDoor) - 1
                    If Shower.LeftOfDoor(i) Is Me Then
                        If isButtressPanel(Shower.LeftOfDoor(i + 1).pType) Then Return Shower.LeftOfDoor(i + 1).pRise1
                        Return 0
                    End If
                Next
            End If
        End Function
        ''' <summary>
        ''' Right-side counterpart of NextRiseLeft, walking RightOfDoor.
        ''' </summary>
        Public Function NextRiseRight() As Single
            'finds the panel rise for the next right panel from current panel
            If lastPanelRight Then Return 0
            If isDoorPanel(pType) Then
                If isButtressPanel(Shower.RightOfDoor(0).pType) Then Return Shower.RightOfDoor(0).pRise1
            Else
                For i As Integer = 0 To UBound(Shower.RightOfDoor) - 1
                    If Shower.RightOfDoor(i) Is Me Then
                        If isButtressPanel(Shower.RightOfDoor(i + 1).pType) Then Return Shower.RightOfDoor(i + 1).pRise1
                        Return 0
                    End If
                Next
            End If
        End Function
    End Class

#End Region

    ''' <summary>
    ''' Parallel coordinate arrays, where point k is (X(k), Y(k), Z(k)).
    ''' </summary>
    Public Structure array3D
        Public X() As Single
        Public Y() As Single
        Public Z() As Single
    End Structure
    ''' <summary>
    ''' Aliases share values, so iLeft equals iLeftPanel and iDoorLeft equals iOneDoor. This is why
    ''' the constructor's iLeft and iRight tests also match the Panel aliases.
    ''' </summary>
    Public Enum iLoc
        iTransom = 0
        iLeft = 1           'same as iLeftPanel
        iRight = 2          'same as iRightPanel
        iLeftPanel = 1
        iRightPanel = 2
        iDoorLeft = 3
        iDoorRight = 4
        iOneDoor = 3
        iNiaFace = 5
    End Enum
    Public Enum iOrient
        iTop
        iBtm
    End Enum
    Public Enum pGlColor
        Clear
        LowE
        Rain
        Satin
        ClearSG
        LowE_SG
        Bronze
        Grey
        GlueChip
        Droplets
        SatinLowE
        Obscure
        Pattern62
    End Enum
    Public Enum pGlWeight
        All375
        All500
        DR3750
        PNL500
    End Enum
    Public Enum pHdColor
        SLV
        PN
        BN
        ORB
        MB
        BB
        SB
        MG
        ''' <summary>
        ''' PS and BS are both 8 and compare equal. Values from PC onward run 20 to 26.
        ''' </summary>
        PS = 8
        BS = 8
        PC = 20
        PCMB
        PCBB
        PCSB
        PCWH
        PCOWC
        PCWV
    End Enum
    Public Enum panelTypes
        Door
        Door1
        Door2
        Transom
        LevelPanel
        ButtressPanel
        NotchedPanel
        DoubleNotchPanel
        ButtressNotchPanel
        Wall
        AngledWall
        Empty
    End Enum
    Public Enum PanelStyles
        none
        Low
        Hi
        Clip
        Clamp
        Header
        Sleeve
        Zclip
        bThold
        wJamb
        tall
    End Enum
    ''' <summary>A wall or bottom mounting that is left unselected (PanelStyles.none).</summary>
    Public Enum iPlumbSelect
        left
    End Enum
    Public Enum LeftRight
        pL = 1
        pr = -1
    End Enum
    Public Enum UpDown
        pU = 1
        pD = -1
    End Enum
    ''' <summary>
    ''' none is -1 so it sits below every real miter choice, which start at both = 0.
    ''' </summary>
    Public Enum Miters
        none = -1
        both = 0
        this = 1
        prev = 2
        over = 3
        butt = 4
    End Enum
    Public Enum DoorStyles
        Hinge_none = -1     'no doors
        Hinge_Wall = 0      'doors hinge to wall
        Hinge_Panel = 1     'doors hinge to panels
    End Enum
    ''' <summary>
    ''' One point in space, used for the panel's own position and the one after it.
    ''' </summary>
    Public Structure tPosition
        Public X As Single
        Public Y As Single
        Public Z As Single
    End Structure
End Module
