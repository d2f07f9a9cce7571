Public Module mShowerUnit
    Public Enum PanelEdges
        TopEdge = 0
        LeftEdge = 1
        RightEdge = 2
        BtmEdge = 3
        S1Edge
        S2Edge
        R1Edge
        R2Edge
        Clipped
    End Enum
    Public Enum edgeWork
        Polished
        Swiped
        Polish_T
        Polish_LV
        Polish_RV
        Polish_2V
    End Enum
    Public Enum BugOptions
        [Default]
        oposite
    End Enum
    Public Enum gTypes
        RightPanel
        LeftPanel
        RightNotch
        LeftNotch
        RightDouble
        LeftDouble
        HingeDoor
        PivotDoor
        Transom
    End Enum
    Public Enum pnlHardwareTypes
        NoFab
        Clamp
        GTG
        SleeveOverP
        SleeveOverW
        delete
    End Enum
    Public Enum HingeTypes
        None
        DeluxeHinge
        HeavyDutyHinge
        Caribbean
    End Enum
    Public Enum HingeModels
        Washington
        Lincoln
        Roosevelt
        Geneva
        Pinnacle
        Vienna
        Prima
        Maxum
        EasyLock
        Signature
    End Enum
    Public Enum HingeFaces
        Beveled = 1
        Squared = 2
    End Enum
    Public Enum HingeBacks
        Full_P
        ShortP
        Offset
        JambMt
    End Enum
    Public Enum cutoutDetails
        none
        A_HD_SQ_DEEP
        B_HD_MM
        B_HD_MM90
        C_SD_MM_CRL
        D_SD_MM
        E_SD_PV
        H_HD_PV
        K_SD_MM_DEEP
        M_HD_SQ
        R_HD_MM_DEEP
        CAR_MM
        GTG_90_M
        GTG_90_FACE
        GTG_90_RTN
        GTG_135_M
        GTG_180_Oper
        GTG_180_Fixed
        GTW_U
        GTW_V
        GTW_O
        GTW_U_F
        GTW_U_G
        GTW_U_Q
        GTW_U_N
        GTW_U_O
        GTW_U_P
        GTW_U_L
        GTW_V_I
        GTW_V_J
        GTW_1O
        GTW_2O
        GTW_2O_HD = 56
        GTW_MM
        HNG_1O
        HNG_2O
        SLOT
        D_SD_MM90
    End Enum
    Public Structure HingeParam
        Public mHingeType As HingeTypes
        Public mHingeLocation As PanelEdges
        Public mOffsetFrom As PanelEdges
        Public mHingeOffset As Single
        Public mFabDetail As cutoutDetails
    End Structure
    Public Structure pnlHardwareParam
        Public mHardwareType As pnlHardwareTypes
        Public mHardwareLocation As PanelEdges
        Public mOffsetFrom As PanelEdges
        Public mHardwareOffset As Single
        Public mFabDetail As cutoutDetails
    End Structure
    ''' <summary>
    ''' A pull: span between its holes, hole distance from the edge and from the bottom. mTbarSpan
    ''' is the towel bar of a combo pull.
    ''' </summary>
    Public Structure HandleParam
        Public mHandleLocation As PanelEdges
        Public mHandleSpan As Single
        Public mHandleFromEdge As Single
        Public mHandleFromBtm As Single
        Public mTbarSpan As Single
        Public mHoleSize As Single
        Public mLadder As Boolean
        Public minvertedCombo As Boolean
        Public mDesc As String
    End Structure
    Public Structure TbarParam
        Public mTbarLocation As PanelEdges
        Public mTbarSpan As Single
        Public mFromEdge As Single
        Public mFromBtm As Single
        Public mHoleSize As Single
        Public mBTB As Boolean
        Public mKnob As Boolean
        Public mDesc As String
    End Structure
    ''' <summary>
    ''' Euro holes: distances of the top and bottom pair from the top, from the left and right
    ''' edges, and their hole sizes. A hole size of 0 means no such pair.
    ''' </summary>
    Public Structure EuroParam
        Public mTopDist As Single
        Public mBtmDist As Single
        Public mLeftEdge As Single
        Public mRightEdge As Single
        Public mTopHole As Single
        Public mBtmHole As Single
    End Structure
    ''' <summary>
    ''' One glass lite of a unit: its drawing (panel, one of the cDraw classes), the picture and
    ''' which kind of drawing it is.
    ''' </summary>
    Public Class glsLite
        Public panel As Object
        Public bmp As Bitmap
        Public gType As gTypes
    End Class
    ''' <summary>
    ''' A cutout on a lite for the production paper: the detail and the edges it sits on.
    ''' </summary>
    Public Class Fabrication
        Public Detail As cutoutDetails
        Public Location As PanelEdges
        Public From As PanelEdges
        Public Sub New(ByVal mDetail As cutoutDetails, ByVal mLocation As PanelEdges, ByVal mFrom As PanelEdges)
            Detail = mDetail
            Location = mLocation
            From = mFrom
        End Sub
    End Class

#Region "Cutout details"
    ''' <summary>
    ''' The measures of a cutout, "hole depth, hole diameter, hole span, cutout depth, cutout span",
    ''' from the current settings in mPacific. The U and V variants share the U and V measures.
    ''' </summary>
    Public Function getCutoutDetails(ByVal detail As cutoutDetails) As String
        Select Case detail
            Case cutoutDetails.A_HD_SQ_DEEP : Return mPacific.A_HD_SQ_DEEP
            Case cutoutDetails.B_HD_MM : Return mPacific.B_HD_MM
            Case cutoutDetails.B_HD_MM90 : Return mPacific.B_HD_MM90
            Case cutoutDetails.D_SD_MM90 : Return mPacific.D_SD_MM90
            Case cutoutDetails.C_SD_MM_CRL : Return mPacific.C_SD_MM_CRL
            Case cutoutDetails.D_SD_MM : Return mPacific.D_SD_MM
            Case cutoutDetails.E_SD_PV : Return mPacific.E_SD_PV
            Case cutoutDetails.H_HD_PV : Return mPacific.H_HD_PV
            Case cutoutDetails.K_SD_MM_DEEP : Return mPacific.K_SD_MM_DEEP
            Case cutoutDetails.M_HD_SQ : Return mPacific.M_HD_SQ
            Case cutoutDetails.R_HD_MM_DEEP : Return mPacific.R_HD_MM_DEEP
            Case cutoutDetails.CAR_MM : Return mPacific.Car_MM
            Case cutoutDetails.GTW_U, cutoutDetails.GTW_U_F, cutoutDetails.GTW_U_G, cutoutDetails.GTW_U_Q,
                 cutoutDetails.GTW_U_N, cutoutDetails.GTW_U_O, cutoutDetails.GTW_U_P, cutoutDetails.GTW_U_L
                Return mPacific.GTW_U
            Case cutoutDetails.GTW_V, cutoutDetails.GTW_V_I, cutoutDetails.GTW_V_J : Return mPacific.GTW_V
            Case cutoutDetails.GTW_O : Return mPacific.GTW_O
            Case cutoutDetails.GTW_1O, cutoutDetails.HNG_1O : Return mPacific.GTW_1O
            Case cutoutDetails.GTW_2O, cutoutDetails.GTW_2O_HD, cutoutDetails.HNG_2O : Return mPacific.GTW_2O
            Case cutoutDetails.GTW_MM : Return mPacific.GTW_MM
            Case cutoutDetails.GTG_135_M : Return mPacific.GTG_135_M
            Case cutoutDetails.GTG_90_M : Return mPacific.GTG_90_M
            Case cutoutDetails.GTG_90_FACE : Return mPacific.GTG_90_FACE
            Case cutoutDetails.GTG_90_RTN : Return mPacific.GTG_90_RTN
            Case cutoutDetails.GTG_180_Oper : Return mPacific.GTG_180
            Case cutoutDetails.GTG_180_Fixed : Return mPacific.GTG_180F
            Case cutoutDetails.SLOT : Return mPacific.SLOT
        End Select
        Return ""
    End Function
    ''' <summary>
    ''' The standard measures of each cutout, the values mPacific starts with.
    ''' </summary>
    Public Function stdCutoutDetails(ByVal detail As cutoutDetails) As String
        Select Case detail
            Case cutoutDetails.A_HD_SQ_DEEP : Return "1.6875, 0.5, 2.5, 1.9375, 3"
            Case cutoutDetails.B_HD_MM : Return "1.5625, 0.625, 2.75, 1.8125, 3"
            Case cutoutDetails.B_HD_MM90 : Return "1.4375, 0.625, 2, 0, 0"
            Case cutoutDetails.D_SD_MM90 : Return "1.4375, 0.625, 2.25, 0, 0"
            Case cutoutDetails.C_SD_MM_CRL : Return "1.5, 0.625, 2.25, 1.75, 2.5"
            Case cutoutDetails.D_SD_MM : Return "1.5, 0.75, 2.375, 1.75, 2.5625"
            Case cutoutDetails.E_SD_PV : Return "1.25, 0.5, 1.875, 1.5, 2.375"
            Case cutoutDetails.H_HD_PV : Return "1.4375, 0.75, 2.5, 1.8125, 3.25"
            Case cutoutDetails.K_SD_MM_DEEP : Return "1.6875, 0.75, 2.3125, 1.9375, 2.5625"
            Case cutoutDetails.M_HD_SQ : Return "1.5625, 0.5, 2.5, 1.8125, 3"
            Case cutoutDetails.R_HD_MM_DEEP : Return "1.6875, 0.625, 2.75, 1.9375, 3"
            Case cutoutDetails.CAR_MM : Return "1.25, 0.625, 1.9375, 1.375, 2.25"
            Case cutoutDetails.GTW_U, cutoutDetails.GTW_U_F, cutoutDetails.GTW_U_G, cutoutDetails.GTW_U_Q,
                 cutoutDetails.GTW_U_N, cutoutDetails.GTW_U_O, cutoutDetails.GTW_U_P, cutoutDetails.GTW_U_L
                Return "0.875, 0.75, 0, 0, 0.75"
            Case cutoutDetails.GTW_V, cutoutDetails.GTW_V_I, cutoutDetails.GTW_V_J : Return "1, 0.75, 0, 0, 1.5"
            Case cutoutDetails.GTW_O : Return "0.875, 0.75, 0, 0, 0"
            Case cutoutDetails.GTW_1O, cutoutDetails.HNG_1O : Return "0.75, 0.75, 0, 0, 0"
            Case cutoutDetails.GTW_2O, cutoutDetails.GTW_2O_HD, cutoutDetails.HNG_2O : Return "1.3125, 0.75, 2.25, 0, 0"
            Case cutoutDetails.GTW_MM : Return "1.3125, 0.75, 2.25, 1.5625, 2.5"
            Case cutoutDetails.GTG_135_M : Return "1.4375, 0.75, 0, 0, 0"
            Case cutoutDetails.GTG_90_M : Return "1.5, 0.875, 0, 0, 0"
            Case cutoutDetails.GTG_90_FACE : Return "1.625, 0.75, 0, 0, 0"
            Case cutoutDetails.GTG_90_RTN : Return "1.125, 0.75, 0, 0, 0"
            Case cutoutDetails.GTG_180_Oper : Return "0.875, 0.75, 0, 0, 0.75"
            Case cutoutDetails.GTG_180_Fixed : Return "0.875, 0.75, 0, 0, 0"
            Case cutoutDetails.SLOT : Return "1.0625, 0.5625, 1.125, -1, -1"
        End Select
        Return ""
    End Function
    ''' <summary>
    ''' True when the measures given for a detail are its standard ones, compared as numbers.
    ''' </summary>
    Public Function isStandardCutoutDetail(ByVal detail As cutoutDetails, ByVal details As String) As Boolean
        Dim std() As String = Split(stdCutoutDetails(detail), ",")
        Dim cur() As String = Split(details, ",")
        If UBound(std) <> UBound(cur) Then Return False
        For i As Integer = 0 To UBound(std)
            If Val(Trim(std(i))) <> Val(Trim(cur(i))) Then Return False
        Next
        Return True
    End Function
    ''' <summary>
    ''' Puts the standard measures of a detail back into its mPacific setting.
    ''' </summary>
    Public Sub resetCutoutDetail(ByVal detail As cutoutDetails)
        Dim std As String = stdCutoutDetails(detail)
        Select Case detail
            Case cutoutDetails.A_HD_SQ_DEEP : mPacific.A_HD_SQ_DEEP = std
            Case cutoutDetails.B_HD_MM : mPacific.B_HD_MM = std
            Case cutoutDetails.B_HD_MM90 : mPacific.B_HD_MM90 = std
            Case cutoutDetails.D_SD_MM90 : mPacific.D_SD_MM90 = std
            Case cutoutDetails.C_SD_MM_CRL : mPacific.C_SD_MM_CRL = std
            Case cutoutDetails.D_SD_MM : mPacific.D_SD_MM = std
            Case cutoutDetails.E_SD_PV : mPacific.E_SD_PV = std
            Case cutoutDetails.H_HD_PV : mPacific.H_HD_PV = std
            Case cutoutDetails.K_SD_MM_DEEP : mPacific.K_SD_MM_DEEP = std
            Case cutoutDetails.M_HD_SQ : mPacific.M_HD_SQ = std
            Case cutoutDetails.R_HD_MM_DEEP : mPacific.R_HD_MM_DEEP = std
            Case cutoutDetails.CAR_MM : mPacific.Car_MM = std
            Case cutoutDetails.GTW_U : mPacific.GTW_U = std
            Case cutoutDetails.GTW_V : mPacific.GTW_V = std
            Case cutoutDetails.GTW_O : mPacific.GTW_O = std
            Case cutoutDetails.GTW_1O : mPacific.GTW_1O = std
            Case cutoutDetails.GTW_2O : mPacific.GTW_2O = std
            Case cutoutDetails.GTW_MM : mPacific.GTW_MM = std
            Case cutoutDetails.GTG_135_M : mPacific.GTG_135_M = std
            Case cutoutDetails.GTG_90_M : mPacific.GTG_90_M = std
            Case cutoutDetails.GTG_90_FACE : mPacific.GTG_90_FACE = std
            Case cutoutDetails.GTG_90_RTN : mPacific.GTG_90_RTN = std
            Case cutoutDetails.GTG_180_Oper : mPacific.GTG_180 = std
            Case cutoutDetails.GTG_180_Fixed : mPacific.GTG_180F = std
            Case cutoutDetails.SLOT : mPacific.SLOT = std
        End Select
    End Sub
    ''' <summary>
    ''' The detail named by an entry of the hinge and clamp lists (frmFabrication,
    ''' frmHingeSelection). Other text gives none.
    ''' </summary>
    Public Function CutoutDetail_fromString(ByVal txt As String) As cutoutDetails
        Select Case txt
            Case "A - Heavy Duty Square Deep" : Return cutoutDetails.A_HD_SQ_DEEP
            Case "B - Heavy Duty MM" : Return cutoutDetails.B_HD_MM
            Case "C - Standard MM CRL" : Return cutoutDetails.C_SD_MM_CRL
            Case "D - Standard MM" : Return cutoutDetails.D_SD_MM
            Case "E - Standard Pivot" : Return cutoutDetails.E_SD_PV
            Case "H - Heavy Duty Pivot" : Return cutoutDetails.H_HD_PV
            Case "K - Standard MM Deep" : Return cutoutDetails.K_SD_MM_DEEP
            Case "M - Heavy Duty Square" : Return cutoutDetails.M_HD_SQ
            Case "R - Heavy Duty MM Deep" : Return cutoutDetails.R_HD_MM_DEEP
            Case "Glass to Wall - U-Notch" : Return cutoutDetails.GTW_U
            Case "Glass to Wall - V-Notch" : Return cutoutDetails.GTW_V
            Case "Glass to Wall - Hole (Offset Back)" : Return cutoutDetails.GTW_O
            Case "Glass to Wall - 1 Hole (HD Offset Back)" : Return cutoutDetails.GTW_1O
            Case "Glass to Wall - 2 Hole (HD Offset Back)" : Return cutoutDetails.GTW_2O_HD
            Case "Glass to Wall - 2 Hole (Offset Back)" : Return cutoutDetails.GTW_2O
            Case "Glass to Wall - MM (HD Offset Back)" : Return cutoutDetails.GTW_MM
            Case "Glass to Glass 135 deg Mitered Corner" : Return cutoutDetails.GTG_135_M
            Case "Glass to Glass 90 deg Mitered Corner" : Return cutoutDetails.GTG_90_M
            Case "Glass to Glass 90 deg Face Side" : Return cutoutDetails.GTG_90_FACE
            Case "Glass to Glass 90 deg Return Side" : Return cutoutDetails.GTG_90_RTN
            Case "Glass to Glass 180 deg Operable Transom" : Return cutoutDetails.GTG_180_Oper
            Case "Glass to Glass 180 deg Fixed" : Return cutoutDetails.GTG_180_Fixed
            Case "DUET Running Rail Return Panel Slot" : Return cutoutDetails.SLOT
        End Select
        Return cutoutDetails.none
    End Function
    ''' <summary>
    ''' U-notch (thumb) clamp cutouts.
    ''' </summary>
    Public Function isThumbCutout(ByVal detail As cutoutDetails) As Boolean
        Select Case detail
            Case cutoutDetails.GTW_U, cutoutDetails.GTW_U_F, cutoutDetails.GTW_U_G, cutoutDetails.GTW_U_Q,
                 cutoutDetails.GTW_U_N, cutoutDetails.GTW_U_O, cutoutDetails.GTW_U_P, cutoutDetails.GTW_U_L
                Return True
        End Select
        Return False
    End Function
    ''' <summary>
    ''' V-notch clamp cutouts.
    ''' </summary>
    Public Function isVeeCutout(ByVal detail As cutoutDetails) As Boolean
        Return detail = cutoutDetails.GTW_V OrElse detail = cutoutDetails.GTW_V_I OrElse detail = cutoutDetails.GTW_V_J
    End Function
#End Region

#Region "Panels"
    ''' <summary>
    ''' True when the wall edge of left panel index holds a heavy duty offset (1 or 2 hole) clamp.
    ''' </summary>
    Public Function hasHDGTWclampsL(ByVal index As Integer) As Boolean
        Return hasHDGTWclamps(mPacific.LeftPanel(index), PanelEdges.LeftEdge)
    End Function
    ''' <summary>
    ''' True when the wall edge of right panel index holds a heavy duty offset (1 or 2 hole) clamp.
    ''' </summary>
    Public Function hasHDGTWclampsR(ByVal index As Integer) As Boolean
        Return hasHDGTWclamps(mPacific.RightPanel(index), PanelEdges.RightEdge)
    End Function
    Private Function hasHDGTWclamps(ByVal pnl As m3dPanel.PanelDims, ByVal wallEdge As PanelEdges) As Boolean
        If pnl Is Nothing OrElse pnl.mHardware Is Nothing Then Return False
        For Each h As pnlHardwareParam In pnl.mHardware
            If h.mHardwareType = pnlHardwareTypes.Clamp AndAlso h.mHardwareLocation = wallEdge Then
                If h.mFabDetail = cutoutDetails.GTW_1O OrElse h.mFabDetail = cutoutDetails.GTW_2O OrElse h.mFabDetail = cutoutDetails.GTW_2O_HD Then Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Number of 18" single mount towel bars on the side panels, and on the door when withDoor.
    ''' </summary>
    Public Function count18SM(ByVal withDoor As Boolean) As Integer
        Return countTbars(18, False, withDoor)
    End Function
    ''' <summary>
    ''' Number of 24" single mount towel bars on the side panels, and on the door when withDoor.
    ''' </summary>
    Public Function count24SM(ByVal withDoor As Boolean) As Integer
        Return countTbars(24, False, withDoor)
    End Function
    ''' <summary>
    ''' Number of 24" back to back towel bars on the side panels, and on the door when withDoor.
    ''' </summary>
    Public Function count24BTB(ByVal withDoor As Boolean) As Integer
        Return countTbars(24, True, withDoor)
    End Function
    Private Function countTbars(ByVal span As Single, ByVal btb As Boolean, ByVal withDoor As Boolean) As Integer
        Dim n As Integer = 0
        Dim pnls As New List(Of m3dPanel.PanelDims)
        If mPacific.LeftPanel IsNot Nothing Then pnls.AddRange(mPacific.LeftPanel)
        If mPacific.RightPanel IsNot Nothing Then pnls.AddRange(mPacific.RightPanel)
        If withDoor Then pnls.Add(mPacific.DoorPanel)
        For Each p As m3dPanel.PanelDims In pnls
            If p IsNot Nothing AndAlso p.mTbars.mTbarSpan = span AndAlso p.mTbars.mBTB = btb Then n += 1
        Next
        Return n
    End Function
    ''' <summary>
    ''' A level (horizontal) outage as a signed amount: "Rise x" gives -x, "Drop x" gives x, and
    ''' "Level", blank or "0" give 0.
    ''' </summary>
    Public Function dblHOutage(ByVal txt As String) As Single
        Return outageValue(txt, "R")
    End Function
    ''' <summary>
    ''' A plumb (vertical) outage as a signed amount: "In x" gives -x, "Out x" gives x, and "Plumb",
    ''' blank or "0" give 0.
    ''' </summary>
    Public Function dblVOutage(ByVal txt As String) As Single
        Return outageValue(txt, "I")
    End Function
    ''' <summary>
    ''' The second amount of a plumb outage with a bump-out (K-Cut), the part after the comma, e.g.
    ''' "In 1/4, Out 1/8" gives 0.125. A bare amount takes the sign of the first one. Without a
    ''' comma it is 0.
    ''' </summary>
    Public Function dblVOutage2(ByVal txt As String) As Single
        If txt Is Nothing OrElse InStr(txt, ",") = 0 Then Return 0
        Dim second As String = Trim(Mid(txt, InStr(txt, ",") + 1))
        If second = "" Then Return 0
        If Char.IsLetter(second(0)) Then Return dblVOutage(second)
        Dim amt As Single = Decm(second)
        If UCase(Left(Trim(txt), 1)) = "I" Then Return -amt
        Return amt
    End Function
    Private Function outageValue(ByVal txt As String, ByVal negPrefix As String) As Single
        If txt Is Nothing Then Return 0
        txt = Trim(txt)
        Dim sp As Integer = InStr(txt, " ")
        If sp = 0 Then Return CSng(Val(txt))
        Dim amt As Single = Decm(Split(Mid(txt, sp + 1), ",")(0))
        If UCase(Left(txt, 1)) = negPrefix Then Return -amt
        Return amt
    End Function
#End Region

#Region "Numbers"
    ''' <summary>
    ''' A decimal inch as whole inches and reduced sixteenths, e.g. 29.5 gives "29 1/2", 0.375 gives
    ''' "3/8" and 2 gives "2". The value is rounded to the nearest sixteenth.
    ''' </summary>
    Public Function Frac(ByVal val As Object) As String
        If val Is Nothing OrElse IsDBNull(val) Then Return ""
        If Not IsNumeric(val) Then Return CStr(val)
        Dim d As Double = CDbl(val)
        Dim sign As String = IIf(d < 0, "-", "")
        Dim n As Long = CLng(Math.Round(Math.Abs(d) * 16, MidpointRounding.AwayFromZero))
        Dim whole As Long = n \ 16
        Dim num As Long = n Mod 16
        If num = 0 Then Return sign & whole.ToString
        Dim den As Long = 16
        Do While num Mod 2 = 0
            num \= 2
            den \= 2
        Loop
        If whole = 0 Then Return sign & num & "/" & den
        Return sign & whole & " " & num & "/" & den
    End Function
    ''' <summary>
    ''' A fraction text as a decimal, e.g. "29 1/2" or "29-1/2" gives 29.5 and "3/8" gives 0.375.
    ''' Only the leading number and fraction are read, so an inch mark or a trailing word is
    ''' ignored. Blank text gives 0.
    ''' </summary>
    Public Function Decm(ByVal txt As String) As Single
        If txt Is Nothing Then Return 0
        txt = Trim(Replace(txt, """", " "))
        If txt = "" Then Return 0
        Dim neg As Boolean = Left(txt, 1) = "-"
        If neg Then txt = Trim(Mid(txt, 2))
        Dim tokens As New List(Of String)
        For Each t As String In Split(Replace(txt, "-", " "), " ")
            If t <> "" Then tokens.Add(t)
        Next
        If tokens.Count = 0 Then Return 0
        Dim total As Double
        If InStr(tokens(0), "/") > 0 Then
            total = fracPart(tokens(0))
        Else
            total = Val(tokens(0))
            If tokens.Count > 1 AndAlso InStr(tokens(1), "/") > 0 Then total += fracPart(tokens(1))
        End If
        Return CSng(IIf(neg, -total, total))
    End Function
    Private Function fracPart(ByVal t As String) As Double
        Dim nd() As String = Split(t, "/")
        If Val(nd(1)) = 0 Then Return 0
        Return Val(nd(0)) / Val(nd(1))
    End Function
    ''' <summary>
    ''' Rounds a decimal inch up to the next sixteenth, e.g. 29.51 gives 29.5625; with toEighth up
    ''' to the next eighth instead.
    ''' </summary>
    Public Function RoundUp16(ByVal val As Double, Optional ByVal toEighth As Boolean = False) As Double
        Dim parts As Integer = IIf(toEighth, 8, 16)
        Return Math.Ceiling(Math.Round(val * parts, 6)) / parts
    End Function
#End Region

    ''' <summary>A hardware edge as the hardware lists show it (Top, Left, Right, Bottom, Seat, Rise), and back.</summary>
    Public Function location_toString(ByVal edge As PanelEdges) As String
        Select Case edge
            Case PanelEdges.TopEdge : Return "Top"
            Case PanelEdges.LeftEdge : Return "Left"
            Case PanelEdges.RightEdge : Return "Right"
            Case PanelEdges.BtmEdge : Return "Bottom"
            Case PanelEdges.S1Edge : Return "Seat"
            Case PanelEdges.R1Edge : Return "Rise"
        End Select
        Return edge.ToString
    End Function
    Public Function location_fromString(ByVal text As String) As PanelEdges
        Select Case text
            Case "Top" : Return PanelEdges.TopEdge
            Case "Left" : Return PanelEdges.LeftEdge
            Case "Right" : Return PanelEdges.RightEdge
            Case "Bottom" : Return PanelEdges.BtmEdge
            Case "Seat" : Return PanelEdges.S1Edge
            Case "Rise" : Return PanelEdges.R1Edge
        End Select
        Return [Enum].Parse(GetType(PanelEdges), text)
    End Function

End Module
