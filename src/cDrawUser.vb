''' <summary>
''' Describes a user-defined glass panel through public fields and derives pricing and production
''' values from them: area, perimeter, weight, oversize flags, and short edgework and process codes.
''' Every derived property recomputes from the fields on each read, so dimensions, glass type and
''' counts must be set before reading them. BuildDXF writes a text note instead of drawing data,
''' because no geometry is built here.
''' </summary>
Public Class cDrawUser
    Public StockDoorPart As String
    Public Quantity As Integer = 1
    Public GlassThick, GlassColor As String
    Public PanelWidth, PanelHeight As Single
    Public polishInch As Integer
    Public HandPolish As Integer
    Public miterInch As Integer
    Public HandCut As Integer
    Public holeCount As Integer
    Public cornerNotch As Integer
    Public clampCount As Integer
    Public hingeCount As Integer
    Public outOfSquare As Integer
    Public Radiused As Integer
    Public Clipped As Integer
    Public tag As String
    Public norrevo As Boolean
    Public branch As String = ""
    Public Cutouts() As mShowerUnit.Fabrication = {}

    Public ReadOnly Property panelName As String
        Get
            Return "User Defined Panel"
        End Get
    End Property
    Public ReadOnly Property topWidth As Single
        Get
            Return PanelWidth
        End Get
    End Property
    Public ReadOnly Property GlassTrackerCode As String
        Get
            Return GTColorCode(GlassThick, GlassColor)
        End Get
    End Property
    Public ReadOnly Property glassWeight As Single
        Get
            ' glassSqFoot is already rounded to two places, so the weight is rounded twice.
            Dim value As Single = glassSqFoot * SqFtWeight(GlassThick)
            Return Math.Round(value, 2)
        End Get
    End Property
    Public ReadOnly Property perimeter As Single
        Get
            ' The sum lands in an Integer, so any fraction from the rounded dimensions is dropped
            ' by implicit conversion before the Single is returned.
            Dim value As Integer = (RoundUpEven(PanelWidth) + RoundUpEven(PanelHeight)) * 2
            Return value
        End Get
    End Property
    Public ReadOnly Property glassSqFoot As Single
        Get
            ' Dividing by 144 turns square inches into square feet, so dimensions of 36 and 72
            ' give 2592 / 144 = 18.00.
            Dim value As Single = (RoundUpEven(PanelWidth) * RoundUpEven(PanelHeight)) / 144
            Return Math.Round(value, 2)
        End Get
    End Property
    Public ReadOnly Property notchCount As Integer
        Get
            Return hingeCount + clampCount
        End Get
    End Property
    Public ReadOnly Property miterCount As Integer
        Get
            If miterInch > 0 Then
                Return 1
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property oversize As Integer
        Get
            ' Uses the rounded area, so rounded dimensions of 60 by 108 give exactly 45.00, which
            ' counts as oversize.
            If glassSqFoot >= 45 Then Return 1
            Return 0
        End Get
    End Property
    Public ReadOnly Property oversizePrice As Boolean
        Get
            Return oversize = 1
        End Get
    End Property
    Public ReadOnly Property oversizeNORREVO As Boolean
        Get
            '78x84
            '84x78
            Dim width As Single = PanelWidth
            Dim height As Single = PanelHeight

            ' Both limits are strict and use the raw dimensions, so 80 by 84 is not oversize but
            ' 85 by 80 is.
            If width > 78 And height > 84 Then Return True
            If width > 84 And height > 78 Then Return True

            Return False
        End Get
    End Property
    Public ReadOnly Property oversizeTruck As Boolean
        Get
            '75x75
            Dim width As Single = PanelWidth
            Dim height As Single = PanelHeight

            ' Both sides must exceed 75, so 75 by 90 is false and 76 by 76 is true.
            If width > 75 And height > 75 Then Return True

            Return False
        End Get
    End Property
    Public ReadOnly Property maxWidth As Single
        Get
            Return PanelWidth
        End Get
    End Property
    Public ReadOnly Property maxHeight As Single
        Get
            Return PanelHeight
        End Get
    End Property
    Public ReadOnly Property shape As String
        Get
            Return ""
        End Get
    End Property
    Public ReadOnly Property gtEdgework As String
        Get
            ' Any polished inches, machine or hand, switch the whole panel to PALL.
            If polishInch + HandPolish > 0 Then Return "PALL"
            Return "SEAM"
        End Get
    End Property
    Public ReadOnly Property gtProcess As String
        Get
            Dim t As String = ""
            ' Each code carries a trailing space; 2 holes with 2 hinges and 1 clamp gives "2H 3N
            ' ", and an empty string when every count is zero.
            If holeCount > 0 Then t = t & $"{holeCount}H "
            If notchCount > 0 Then t = t & $"{notchCount}N "
            If miterCount > 0 Then t = t & $"{miterCount}M "
            If cornerNotch > 0 Then t = t & $"1C "
            If Radiused > 0 Then t = t & $"1R "
            Return t
        End Get
    End Property


    Public Sub BuildDXF(ByRef File As String, show As Boolean)
        ' File is ByRef, so the caller gets back the suffixed name, and the Using block closes the
        ' note before openLink opens it.
        File = File & "_DRAW_MANUALLY.txt"
        Using log As New IO.StreamWriter(File)
            log.WriteLine("This panel is a user defined image.")
            log.WriteLine("")
            log.WriteLine("DXF file will need to be created manually.")
        End Using
        If show Then openLink(File)
    End Sub

End Class
