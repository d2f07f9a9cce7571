Imports System.Drawing
Imports System.IO
Imports QE_Creator.DXFFab

Module mDXF

    ''' <summary>
    ''' Lines of the Header resource, loaded by StartDXF and written out by CompleteDXf.
    ''' NextEntityHandle keeps its running handle counter in one element of this array, so the
    ''' header that is written carries the counter as it stood after the last entity.
    ''' </summary>
    Dim headerArray() As String
    ''' <summary>
    ''' Lines of the Footer resource, written after all entities.
    ''' </summary>
    Dim footerArray() As String
    ''' <summary>
    ''' Lead-in for the corner and cutout paths. Cutouts start this far outside the glass edge and
    ''' this far beyond their sides. Corners start and end this far past st and ed, so the cut
    ''' enters and leaves beyond the edge.
    ''' </summary>
    Dim leadin As Double = 0.1875
    ''' <summary>
    ''' How far inside the edge the cutout paths step before they turn to follow the cutout sides.
    ''' </summary>
    Dim leadinY As Double = 0.0625

    ''' <summary>
    ''' Path given to StartDXF; CompleteDXf creates or overwrites this file.
    ''' </summary>
    Dim outputFile As String = ""
    ''' <summary>
    ''' Accumulated entity text. Each entity is a run of group code and value tokens, each followed
    ''' by "|", so the buffer ends in "|" and CompleteDXf writes each token as one file line.
    ''' </summary>
    Dim entities As String = ""
    ''' <summary>
    ''' Which glass edge a feature is cut from. The side-based overloads map bottom to Lower, top to
    ''' Upper, left to Head and right to Foot, and the builders move into the glass from that edge.
    ''' </summary>
    Public Enum orient
        Lower
        Upper
        Head
        Foot
    End Enum
    ''' <summary>
    ''' Starts a new drawing: clears the entity buffer and reloads header and footer from resources.
    ''' It must run before any entity builder, because every builder calls NextEntityHandle, which
    ''' reads headerArray. Reloading also resets the handle counter to the value stored in the
    ''' resource.
    ''' </summary>
    Public Sub StartDXF(File As String)
        entities = ""
        outputFile = File

        ' Splitting on Environment.NewLine with StringSplitOptions.None keeps empty lines, so the
        ' resource is written back line for line.
        headerArray = My.Resources.Header.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        footerArray = My.Resources.Footer.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
    End Sub

    ''' <summary>
    ''' Entities reach the file in call order. The text must already be in the "code|value|" token
    ''' form the builders return.
    ''' </summary>
    Public Sub AddDXF_Entity(DXFCode As String)
        entities = entities & DXFCode
    End Sub
    ''' <summary>
    ''' Writes header, entities and footer to outputFile, then opens the file when Show is set. Call
    ''' it after StartDXF and all AddDXF_Entity calls. The buffer is not cleared here, so a second
    ''' call writes the same entities again.
    ''' </summary>
    Public Sub CompleteDXf(Show As Boolean)
        Using writer As StreamWriter = New StreamWriter(outputFile)
            For Each line In headerArray
                writer.WriteLine(line)
            Next

            Dim parts As String()
            ' Split leaves one empty element after the final "|" of the buffer, since every entity
            ' token ends with "|".
            parts = Split(entities, "|")
            ' Stopping at UBound − 1 drops the trailing empty element. With no entities, Split of
            ' "" gives a single element and the loop writes nothing.
            For x As Integer = 0 To UBound(parts) - 1
                writer.WriteLine(parts(x))
            Next

            For Each line In footerArray
                writer.WriteLine(line)
            Next
        End Using
        If Show Then openLink(outputFile)
    End Sub

    ''' <summary>
    ''' Hands out entity handles for group code 5. It returns the current value and stores the next,
    ''' so successive entities get consecutive handles. Example: stored "1A3" returns "1A3" and
    ''' stores "1A4", since Hex gives upper case with no leading zeros.
    ''' </summary>
    Private Function NextEntityHandle() As String
        ' The counter is a hexadecimal string in element 555 of headerArray. Convert.ToInt32 with
        ' base 16 throws if that element is not hex.
        Dim val As String = headerArray(555)
        Dim cnt As Integer = Convert.ToInt32(val, 16)
        Dim newHex As String = Hex(cnt + 1)
        headerArray(555) = newHex
        Return val
    End Function

    ''' <summary>
    ''' Closed polyline on layer PanelShape through points(1) to points(UBound); points(0) is not
    ''' written. The code 90 count is UBound, matching the vertices the loop emits: a five-element
    ''' array (0–4) gives four vertices.
    ''' </summary>
    Public Function DXF_Panel(points() As PointF) As String

        Dim result As String = ""
        Dim cnt As Integer = UBound(points)
        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|PanelShape|"
        result += "100|AcDbPolyline|"
        result += " 90|" & cnt & "|"
        ' Code 70 value 1 marks the polyline closed, joining the last vertex back to the first.
        ' The hole and cutout paths below write 0 and stay open.
        result += " 70|  1|"
        result += " 43|0.0|"

        For x As Integer = 1 To UBound(points)
            Dim ptX As Double = points(x).X
            Dim ptY As Double = points(x).Y
            result += " 10|" & ptX & "| 20|" & ptY & "|"
        Next

        Return result

    End Function

    ''' <summary>
    ''' Closed rectangle from the origin, with w laid along Y and h along X. Example: w 30, h 72
    ''' gives corners (0,0), (0,30), (72,30), (72,0).
    ''' </summary>
    Public Function DXF_Panel(w As Single, h As Single) As String
        Dim result As String = ""
        Dim x As Single = 0
        Dim y As Single = 0
        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|PanelShape|"
        result += "100|AcDbPolyline|"
        result += " 90|  4|"
        result += " 70|  1|"
        result += " 43|0.0|"
        result += " 10|" & x + 0 & "| 20|" & y + 0 & "|"
        result += " 10|" & x + 0 & "| 20|" & y + w & "|"
        result += " 10|" & x + h & "| 20|" & y + w & "|"
        result += " 10|" & x + h & "| 20|" & y + 0 & "|"

        Return result
    End Function

    ''' <summary>
    ''' Hole from a side and a detail string of "depth, diameter" separated by ", ". Fewer than two
    ''' parts throws, and the two strings are converted to Double on the call.
    ''' </summary>
    Public Function DXF_Hole(side As side, center As PointF, detail As String) As String

        Dim hole As String = ""
        Dim parts As String() = Split(detail, ", ")

        Dim o As orient
        ' These four Ifs leave o at Lower, the enum's default, for any side not listed.
        If side = DXFFab.side.bottom Then o = orient.Lower
        If side = DXFFab.side.left Then o = orient.Head
        If side = DXFFab.side.top Then o = orient.Upper
        If side = DXFFab.side.right Then o = orient.Foot

        hole = DXF_Hole(o, center, parts(0), parts(1))
        Return hole

    End Function

    ''' <summary>
    ''' Moves the centre HoleDepth into the glass from the edge point: down for Upper, up for Lower,
    ''' right for Head, left for Foot. Example: Upper at (10, 20) with depth 0.5 gives centre (10,
    ''' 19.5). Any other orientation value returns "".
    ''' </summary>
    Public Function DXF_Hole(Orientation As orient, EdgePt As PointF, HoleDepth As Double, Diameter As Double) As String

        Dim result As String = ""

        Select Case Orientation
            Case orient.Upper
                result = DXF_Hole(New PointF(EdgePt.X, EdgePt.Y - HoleDepth), Diameter)
            Case orient.Lower
                result = DXF_Hole(New PointF(EdgePt.X, EdgePt.Y + HoleDepth), Diameter)
            Case orient.Head
                result = DXF_Hole(New PointF(EdgePt.X + HoleDepth, EdgePt.Y), Diameter)
            Case orient.Foot
                result = DXF_Hole(New PointF(EdgePt.X - HoleDepth, EdgePt.Y), Diameter)
        End Select

        Return result
    End Function

    ''' <summary>
    ''' Circle drawn as an open five-vertex polyline on layer Fabrication. It runs from a tick right
    ''' of the centre, through two half circles (bulge −1) from bottom to top and back, to a tick
    ''' left of the centre. Example: centre (10, 19.5), diameter 0.25 gives (10.025,19.5),
    ''' (10,19.375), (10,19.625), (10,19.375), (9.975,19.5).
    ''' </summary>
    Public Function DXF_Hole(Pt As PointF, Diameter As Double) As String

        Dim result As String = ""
        Dim radVal As Single = Diameter / 2
        ' The tick is one fifth of the radius long, so lead-in and lead-out stay inside the hole.
        Dim legVal As Single = radVal * 0.2

        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|Fabrication|"
        result += "100|AcDbPolyline|"
        result += " 90|  5|"
        result += " 70|  0|"
        result += " 43|0.0|"
        result += " 10|" & Pt.X + legVal & "| 20|" & Pt.Y & "|"
        result += " 10|" & Pt.X & "| 20|" & Pt.Y - radVal & "|"
        result += " 42|" & "-1" & "|"
        result += " 10|" & Pt.X & "| 20|" & Pt.Y + radVal & "|"
        result += " 42|" & "-1" & "|"
        result += " 10|" & Pt.X & "| 20|" & Pt.Y - radVal & "|"
        result += " 10|" & Pt.X - legVal & "| 20|" & Pt.Y & "|"

        Return result
    End Function

    ''' <summary>
    ''' Slot from an edge: the same centre shift as DXF_Hole, then a horizontal slot for Upper and
    ''' Lower and a vertical one for Head and Foot. f turns the slot round only for the
    ''' from/Orientation pairs Head/Upper, Foot/Lower, Head/Foot and Foot/Head; every other pair,
    ''' including from equal to Orientation, keeps f = 1.
    ''' </summary>
    Public Function DXF_Slot(Orientation As orient, EdgePt As PointF, HoleDepth As Double, Diameter As Double, length As Double, from As orient) As String

        Dim result As String = ""
        Dim f As Integer = 1

        If from = orient.Head And Orientation = orient.Upper Then f = -1
        If from = orient.Foot And Orientation = orient.Lower Then f = -1
        If from = orient.Head And Orientation = orient.Foot Then f = -1
        If from = orient.Foot And Orientation = orient.Head Then f = -1

        Select Case Orientation
            Case orient.Upper
                result = DXF_Slot(New PointF(EdgePt.X, EdgePt.Y - HoleDepth), Diameter, length, f)
            Case orient.Lower
                result = DXF_Slot(New PointF(EdgePt.X, EdgePt.Y + HoleDepth), Diameter, length, f)
            Case orient.Head
                result = DXF_SlotV(New PointF(EdgePt.X + HoleDepth, EdgePt.Y), Diameter, length, f)
            Case orient.Foot
                result = DXF_SlotV(New PointF(EdgePt.X - HoleDepth, EdgePt.Y), Diameter, length, f)
        End Select

        Return result
    End Function

    ''' <summary>
    ''' Horizontal slot of seven vertices: tick, half circle at Pt, straight side to Pt + Length,
    ''' half circle back, straight side home, tick out. flip −1 runs it toward −X and negates both
    ''' bulges, so the mirrored ends keep their curve. Example: Pt (5,5), diameter 0.5, Length 2,
    ''' flip 1 gives (5.05,5), (5,4.75), (5,5.25), (7,5.25), (7,4.75), (5,4.75), (4.95,5).
    ''' </summary>
    Public Function DXF_Slot(Pt As PointF, Diameter As Double, Length As Double, flip As Integer) As String

        Dim result As String = ""
        Dim rdVal As Single = Diameter / 2
        Dim lgVal As Single = rdVal * 0.2
        Dim baseZ As Single = -1

        Length = Length * flip
        baseZ = baseZ * flip

        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|Fabrication|"
        result += "100|AcDbPolyline|"
        result += " 90|  7|"
        result += " 70|  0|"
        result += " 43|0.0|"
        result += " 10|" & Pt.X + lgVal & "| 20|" & Pt.Y & "|"
        result += " 10|" & Pt.X & "| 20|" & Pt.Y - rdVal & "|"
        result += " 42|" & baseZ & "|"
        result += " 10|" & Pt.X & "| 20|" & Pt.Y + rdVal & "|"
        result += " 10|" & Pt.X + Length & "| 20|" & Pt.Y + rdVal & "|"
        result += " 42|" & baseZ & "|"
        result += " 10|" & Pt.X + Length & "| 20|" & Pt.Y - rdVal & "|"
        result += " 10|" & Pt.X & "| 20|" & Pt.Y - rdVal & "|"
        result += " 10|" & Pt.X - lgVal & "| 20|" & Pt.Y & "|"

        Return result
    End Function

    ''' <summary>
    ''' Vertical form of DXF_Slot with the X and Y roles swapped. The ticks lie on the Y axis, and
    ''' flip 1 runs the slot toward −Y from Pt.
    ''' </summary>
    Public Function DXF_SlotV(Pt As PointF, Diameter As Double, Length As Double, flip As Integer) As String

        Dim result As String = ""
        Dim rdVal As Single = Diameter / 2
        Dim lgVal As Single = rdVal * 0.2
        Dim baseZ As Single = -1

        Length = Length * flip
        baseZ = baseZ * flip

        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|Fabrication|"
        result += "100|AcDbPolyline|"
        result += " 90|  7|"
        result += " 70|  0|"
        result += " 43|0.0|"

        result += " 10|" & Pt.X & "| 20|" & Pt.Y + lgVal & "|"
        result += " 10|" & Pt.X - rdVal & "| 20|" & Pt.Y & "|"
        result += " 42|" & baseZ & "|"
        result += " 10|" & Pt.X + rdVal & "| 20|" & Pt.Y & "|"
        result += " 10|" & Pt.X + rdVal & "| 20|" & Pt.Y - Length & "|"
        result += " 42|" & baseZ & "|"
        result += " 10|" & Pt.X - rdVal & "| 20|" & Pt.Y - Length & "|"
        result += " 10|" & Pt.X - rdVal & "| 20|" & Pt.Y & "|"
        result += " 10|" & Pt.X & "| 20|" & Pt.Y - lgVal & "|"

        Return result
    End Function
    ''' <summary>
    ''' Scales all three points in place by ext. DXF_Radius uses 10000 to compare at a fixed
    ''' resolution and 0.0001 to scale back.
    ''' </summary>
    Public Sub xy_10000(ByRef st As PointF, ByRef cnt As PointF, ByRef ed As PointF, ext As Single)
        st.X = st.X * ext : st.Y = st.Y * ext
        cnt.X = cnt.X * ext : cnt.Y = cnt.Y * ext
        ed.X = ed.X * ext : ed.Y = ed.Y * ext
    End Sub

    ''' <summary>
    ''' Picks the corner builder from where st and ed lie against cnt. It tests upper right, lower
    ''' right, upper left and lower left in that order; the first match wins, and no match returns
    ''' "". The parameters are ByVal, so the ByRef scaling never reaches the caller.
    ''' </summary>
    Public Function DXF_Radius(st As PointF, cnt As PointF, ed As PointF, radius As Single) As String
        Dim result As String = ""

        xy_10000(st, cnt, ed, 10000)

        ' Coordinates are compared as whole ten-thousandths, so values that CInt rounds together
        ' count as equal. Example: cnt.Y 2.00004 and st.Y 2.00001 both become 20000 and pass ≥ in
        ' either direction.
        If CInt(st.Y) >= CInt(cnt.Y) And CInt(st.X) >= CInt(cnt.X) And CInt(ed.Y) >= CInt(cnt.Y) And CInt(ed.X) >= CInt(cnt.X) Then
            ' Returns the points to drawing units before building. Only the matched branch scales
            ' back, and each branch builds from the rescaled points.
            xy_10000(st, cnt, ed, 0.0001)
            result = DXF_Radius_UpperRight(st, ed)
        ElseIf CInt(st.Y) <= CInt(cnt.Y) And CInt(st.X) >= CInt(cnt.X) And CInt(ed.Y) <= CInt(cnt.Y) And CInt(ed.X) >= CInt(cnt.X) Then
            xy_10000(st, cnt, ed, 0.0001)
            result = DXF_Radius_LowerRight(st, ed)
        ElseIf CInt(st.Y) >= CInt(cnt.Y) And CInt(st.X) <= CInt(cnt.X) And CInt(ed.Y) >= CInt(cnt.Y) And CInt(ed.X) >= CInt(cnt.X) Then
            xy_10000(st, cnt, ed, 0.0001)
            result = DXF_Radius_UpperLeft(st, ed)
        ElseIf CInt(st.Y) <= CInt(cnt.Y) And CInt(st.X) <= CInt(cnt.X) And CInt(ed.Y) >= CInt(cnt.Y) And CInt(ed.X) <= CInt(cnt.X) Then
            xy_10000(st, cnt, ed, 0.0001)
            result = DXF_Radius_LowerLeft(st, ed)
        End If

        Return result

    End Function

    ''' <summary>
    ''' Corner radius as an open four-vertex polyline. It runs from s (st moved lV along X and −tV
    ''' along Y) to st with bulge −bV, across the corner from st to ed with bM, then to e (ed moved
    ''' −tV in X and lV in Y) with −bV. The other three corner builders keep this shape and change
    ''' only the offset and bulge signs.
    ''' </summary>
    Public Function DXF_Radius_UpperRight(st As PointF, ed As PointF) As String

        Dim result As String = ""
        Dim lV As Single = 0.1875
        Dim tV As Single = 1
        Dim s As New PointF(st.X + lV, st.Y - tV)
        Dim e As New PointF(ed.X - tV, ed.Y + lV)
        Dim bV As Double = 0.0854
        Dim bM As Double = 0.4142

        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|Fabrication|"
        result += "100|AcDbPolyline|"
        result += " 90|     4|"
        result += " 70|     0|"
        result += " 43|0.0|"
        result += " 10|" & s.X & "| 20|" & s.Y & "|"
        result += " 42|" & -bV & "|"
        result += " 10|" & st.X & "| 20|" & st.Y & "|"
        result += " 42|" & bM & "|"
        result += " 10|" & ed.X & "| 20|" & ed.Y & "|"
        result += " 42|" & -bV & "|"
        result += " 10|" & e.X & "| 20|" & e.Y & "|"

        Return result

    End Function

    ''' <summary>
    ''' Mirror of the upper right corner in X: s = st − (lV, tV) and e = ed + (tV, lV), with all
    ''' three bulges negated.
    ''' </summary>
    Public Function DXF_Radius_UpperLeft(st As PointF, ed As PointF) As String

        Dim result As String = ""
        Dim lV As Single = 0.1875
        Dim tV As Single = 1
        Dim s As New PointF(st.X - lV, st.Y - tV)
        Dim e As New PointF(ed.X + tV, ed.Y + lV)
        Dim bV As Double = 0.0854
        Dim bM As Double = 0.4142

        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|Fabrication|"
        result += "100|AcDbPolyline|"
        result += " 90|     4|"
        result += " 70|     0|"
        result += " 43|0.0|"
        result += " 10|" & s.X & "| 20|" & s.Y & "|"
        result += " 42|" & bV & "|"
        result += " 10|" & st.X & "| 20|" & st.Y & "|"
        result += " 42|" & -bM & "|"
        result += " 10|" & ed.X & "| 20|" & ed.Y & "|"
        result += " 42|" & bV & "|"
        result += " 10|" & e.X & "| 20|" & e.Y & "|"

        Return result

    End Function

    ''' <summary>
    ''' Lower right: here tV runs along X and lV along Y, so s = st − (tV, lV) and e = ed + (lV,
    ''' tV). The bulge signs are those of the upper right corner.
    ''' </summary>
    Public Function DXF_Radius_LowerRight(st As PointF, ed As PointF) As String

        Dim result As String = ""
        Dim lV As Single = 0.1875
        Dim tV As Single = 1
        Dim s As New PointF(st.X - tV, st.Y - lV)
        Dim e As New PointF(ed.X + lV, ed.Y + tV)
        Dim bV As Double = 0.0854
        Dim bM As Double = 0.4142

        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|Fabrication|"
        result += "100|AcDbPolyline|"
        result += " 90|     4|"
        result += " 70|     0|"
        result += " 43|0.0|"

        result += " 10|" & s.X & "| 20|" & s.Y & "|"
        result += " 42|" & -bV & "|"
        result += " 10|" & st.X & "| 20|" & st.Y & "|"
        result += " 42|" & bM & "|"
        result += " 10|" & ed.X & "| 20|" & ed.Y & "|"
        result += " 42|" & -bV & "|"
        result += " 10|" & e.X & "| 20|" & e.Y & "|"

        Return result

    End Function

    ''' <summary>
    ''' Lower left: s = st + (tV, −lV) and e = ed + (−lV, tV), with the bulge signs of the upper
    ''' left corner.
    ''' </summary>
    Public Function DXF_Radius_LowerLeft(st As PointF, ed As PointF) As String

        Dim result As String = ""
        Dim lV As Single = 0.1875
        Dim tV As Single = 1
        Dim s As New PointF(st.X + tV, st.Y - lV)
        Dim e As New PointF(ed.X - lV, ed.Y + tV)
        Dim bV As Double = 0.0854
        Dim bM As Double = 0.4142

        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|Fabrication|"
        result += "100|AcDbPolyline|"
        result += " 90|     4|"
        result += " 70|     0|"
        result += " 43|0.0|"

        result += " 10|" & s.X & "| 20|" & s.Y & "|"
        result += " 42|" & bV & "|"
        result += " 10|" & st.X & "| 20|" & st.Y & "|"
        result += " 42|" & -bM & "|"
        result += " 10|" & ed.X & "| 20|" & ed.Y & "|"
        result += " 42|" & bV & "|"
        result += " 10|" & e.X & "| 20|" & e.Y & "|"

        Return result

    End Function
    ''' <summary>
    ''' The cut across the clipped top left corner, from st on the top edge to ed on the left edge,
    ''' run out past both edges of the blank by the glass thickness.
    ''' </summary>
    Public Function DXF_ClippedCorner_Left(st As PointF, ed As PointF, thickness As Single) As String
        Return DXF_ClipCut(st, ed, thickness)
    End Function
    ''' <summary>
    ''' As DXF_ClippedCorner_Left, for the clipped top right corner.
    ''' </summary>
    Public Function DXF_ClippedCorner_Right(st As PointF, ed As PointF, thickness As Single) As String
        Return DXF_ClipCut(st, ed, thickness)
    End Function
    ''' <summary>
    ''' Straight two-vertex cut on layer Fabrication along st→ed, extended by runOut past both ends
    ''' in the same direction. Example: st (0,10), ed (5,15), runOut 0.375 gives d 7.071, unit
    ''' vector (0.7071, 0.7071), and ends (−0.265, 9.735) and (5.265, 15.265).
    ''' </summary>
    Private Function DXF_ClipCut(st As PointF, ed As PointF, runOut As Single) As String
        Dim d As Double = GetDistance(st, ed)
        ' Coincident points have no direction, so no entity is returned instead of dividing by
        ' zero.
        If d = 0 Then Return ""
        Dim ux As Double = (ed.X - st.X) / d, uy As Double = (ed.Y - st.Y) / d
        Dim result As String = ""
        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|Fabrication|"
        result += "100|AcDbPolyline|"
        result += " 90|     2|"
        result += " 70|     0|"
        result += " 43|0.0|"
        result += " 10|" & st.X - ux * runOut & "| 20|" & st.Y - uy * runOut & "|"
        result += " 10|" & ed.X + ux * runOut & "| 20|" & ed.Y + uy * runOut & "|"
        Return result
    End Function

    ''' <summary>
    ''' Rounded corner at cnt whose radius is thickness; the 0.375 start value is overwritten. The
    ''' path leads in from st raised by leadin, arcs about s = cnt + (r, r) from cnt + (0, r) to cnt
    ''' + (r, 0), then leads out to ed pushed leadin further in X. Example: cnt (0,0), thickness
    ''' 0.375 gives an arc from (0, 0.375) to (0.375, 0).
    ''' </summary>
    Public Function DXF_Corner_UpperRight(st As PointF, cnt As PointF, ed As PointF, thickness As Single) As String

        Dim result As String = ""
        Dim radVal As Single = 0.375

        radVal = thickness

        Dim s As New PointF(cnt.X + radVal, cnt.Y + radVal)
        Dim sp1 As New PointF(cnt.X, cnt.Y + radVal)
        Dim sp2 As New PointF(cnt.X + radVal, cnt.Y)
        ' calcBulge gives the size of the arc swept about s. The sign written with it sets the
        ' direction: positive here, negated in the upper left mirror.
        Dim bV As Double = calcBulge(sp1, sp2, s, radVal, False)

        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|Fabrication|"
        result += "100|AcDbPolyline|"
        result += " 90|     4|"
        result += " 70|     0|"
        result += " 43|0.0|"

        result += " 10|" & st.X & "| 20|" & st.Y + leadin & "|"
        result += " 10|" & cnt.X & "| 20|" & cnt.Y + radVal & "|"
        result += " 42|" & bV & "|"
        result += " 10|" & cnt.X + radVal & "| 20|" & cnt.Y & "|"
        result += " 10|" & ed.X + leadin & "| 20|" & ed.Y & "|"

        Return result
    End Function

    ''' <summary>
    ''' Mirror of the upper right corner in X. The arc centre is cnt + (−r, r), the arc ends at cnt
    ''' − (r, 0), and the lead-out runs leadin further in −X; calcBulge is called with inverted and
    ''' the bulge negated.
    ''' </summary>
    Public Function DXF_Corner_UpperLeft(st As PointF, cnt As PointF, ed As PointF, thickness As Single) As String

        Dim result As String = ""
        Dim radVal As Single = 0.375

        radVal = thickness

        Dim s As New PointF(cnt.X - radVal, cnt.Y + radVal)
        Dim sp1 As New PointF(cnt.X, cnt.Y + radVal)
        Dim sp2 As New PointF(cnt.X - radVal, cnt.Y)
        Dim bV As Double = calcBulge(sp1, sp2, s, radVal, True)

        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|Fabrication|"
        result += "100|AcDbPolyline|"
        result += " 90|     4|"
        result += " 70|     0|"
        result += " 43|0.0|"

        result += " 10|" & st.X & "| 20|" & st.Y + leadin & "|"
        result += " 10|" & cnt.X & "| 20|" & cnt.Y + radVal & "|"
        result += " 42|" & -bV & "|"
        result += " 10|" & cnt.X - radVal & "| 20|" & cnt.Y & "|"
        result += " 10|" & ed.X - leadin & "| 20|" & ed.Y & "|"

        Return result
    End Function

    ''' <summary>
    ''' Three rounded corners in one open path. After the lead-in at st it arcs at pt1 from pt1 +
    ''' (0, r) to pt1 + (r, 0). It then arcs at pt2 from pt2 − (r, 0) to pt2 − (0, r) with the
    ''' opposite bulge, arcs at pt3 as at pt1, and leads out past ed. All three arcs use radius
    ''' thickness and the single bulge computed at pt1.
    ''' </summary>
    Public Function DXF_DblCorner_UpperRight(st As PointF, pt1 As PointF, pt2 As PointF, pt3 As PointF, ed As PointF, thickness As Single) As String
        Dim result As String = ""
        Dim radVal As Single = 0.375

        radVal = thickness

        Dim s1 As New PointF(pt1.X + radVal, pt1.Y + radVal)
        Dim s2 As New PointF(pt3.X + radVal, pt3.Y + radVal)
        Dim sp1 As New PointF(pt1.X, pt1.Y + radVal)
        Dim sp2 As New PointF(pt1.X + radVal, pt1.Y)
        Dim bV As Double = calcBulge(sp1, sp2, s1, radVal, False)

        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|Fabrication|"
        result += "100|AcDbPolyline|"
        result += " 90|     8|"
        result += " 70|     0|"
        result += " 43|0.0|"

        ' st, two vertices at each of pt1, pt2 and pt3, and ed make the eight declared in code 90.
        result += " 10|" & st.X & "| 20|" & st.Y + leadin & "|"

        result += " 10|" & pt1.X & "| 20|" & pt1.Y + radVal & "|"
        result += " 42|" & bV & "|"
        result += " 10|" & pt1.X + radVal & "| 20|" & pt1.Y & "|"

        result += " 10|" & pt2.X - radVal & "| 20|" & pt2.Y & "|"
        result += " 42|" & -bV & "|"
        result += " 10|" & pt2.X & "| 20|" & pt2.Y - radVal & "|"

        result += " 10|" & pt3.X & "| 20|" & pt3.Y + radVal & "|"
        result += " 42|" & bV & "|"
        result += " 10|" & pt3.X + radVal & "| 20|" & pt3.Y & "|"

        result += " 10|" & ed.X + leadin & "| 20|" & ed.Y & "|"

        Return result

    End Function

    ''' <summary>
    ''' Mirror of DXF_DblCorner_UpperRight in X, with every bulge negated and calcBulge called with
    ''' inverted.
    ''' </summary>
    Public Function DXF_DblCorner_UpperLeft(st As PointF, pt1 As PointF, pt2 As PointF, pt3 As PointF, ed As PointF, thickness As Single) As String

        Dim result As String = ""
        Dim radVal As Single = 0.375

        radVal = thickness

        Dim s1 As New PointF(pt1.X - radVal, pt1.Y + radVal)
        Dim s2 As New PointF(pt3.X - radVal, pt3.Y + radVal)
        Dim sp1 As New PointF(pt1.X, pt1.Y + radVal)
        Dim sp2 As New PointF(pt1.X - radVal, pt1.Y)
        Dim bV As Double = calcBulge(sp1, sp2, s1, radVal, True)

        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|Fabrication|"
        result += "100|AcDbPolyline|"
        result += " 90|     8|"
        result += " 70|     0|"
        result += " 43|0.0|"

        result += " 10|" & st.X & "| 20|" & st.Y + leadin & "|"

        result += " 10|" & pt1.X & "| 20|" & pt1.Y + radVal & "|"
        result += " 42|" & -bV & "|"
        result += " 10|" & pt1.X - radVal & "| 20|" & pt1.Y & "|"

        result += " 10|" & pt2.X + radVal & "| 20|" & pt2.Y & "|"
        result += " 42|" & bV & "|"
        result += " 10|" & pt2.X & "| 20|" & pt2.Y - radVal & "|"

        result += " 10|" & pt3.X & "| 20|" & pt3.Y + radVal & "|"
        result += " 42|" & -bV & "|"
        result += " 10|" & pt3.X - radVal & "| 20|" & pt3.Y & "|"

        result += " 10|" & ed.X - leadin & "| 20|" & ed.Y & "|"

        Return result

    End Function
    ''' <summary>
    ''' Hinge or clamp from a side and a five-value detail "holeDepth, holeDiameter, holeSpan,
    ''' cutoutDepth, cutoutSpan" split on ", ". Fewer than five parts throws.
    ''' </summary>
    Public Function DXF_Hinge(side As side, center As PointF, detail As String) As String

        Dim hole As String = ""
        Dim parts As String() = Split(detail, ", ")

        Dim o As orient
        If side = DXFFab.side.bottom Then o = orient.Lower
        If side = DXFFab.side.left Then o = orient.Head
        If side = DXFFab.side.top Then o = orient.Upper
        If side = DXFFab.side.right Then o = orient.Foot

        ' parts(3) and parts(4) are strings compared with the number 0, so "0" and "0.0" both
        ' count as zero. When both are zero the call goes to DXF_Clamp with from equal to the cut
        ' side, which never flips a slot; otherwise it becomes a hinge cutout.
        If parts(3) = 0 And parts(4) = 0 Then
            hole = DXF_Clamp(o, center, parts(0), parts(1), parts(2), parts(3), parts(4), o)
        Else
            hole = DXF_Hinge(o, center, parts(0), parts(1), parts(2), parts(3), parts(4))
        End If

        Return hole

    End Function

    ''' <summary>
    ''' Dispatches to the edge-specific hinge cutout; an orientation outside the four returns "".
    ''' </summary>
    Public Function DXF_Hinge(Orientation As orient, Center As PointF, HoleDepth As Single, HoleDiameter As Single, HoleSpan As Single, CutoutDepth As Single, CutoutSpan As Single) As String

        Dim result As String = ""
        Select Case Orientation
            Case orient.Upper
                result = DXF_Hinge_Upper(Center, HoleDepth, HoleDiameter, HoleSpan, CutoutDepth, CutoutSpan)
            Case orient.Lower
                result = DXF_Hinge_Lower(Center, HoleDepth, HoleDiameter, HoleSpan, CutoutDepth, CutoutSpan)
            Case orient.Head
                result = DXF_Hinge_Head(Center, HoleDepth, HoleDiameter, HoleSpan, CutoutDepth, CutoutSpan)
            Case orient.Foot
                result = DXF_Hinge_Foot(Center, HoleDepth, HoleDiameter, HoleSpan, CutoutDepth, CutoutSpan)
        End Select
        Return result
    End Function

    ''' <summary>
    ''' Hinge cutout into the bottom edge: a notch CutoutSpan wide and CutoutDepth deep, centred on
    ''' cnt, whose inner corners are arcs of two screw holes HoleSpan apart at HoleDepth. In local
    ''' terms the edge is y = 0 and the hole sits at (HoleSpan/2, HoleDepth). Each arc runs from
    ''' where the hole circle meets the side x = cutSpan to where it meets the floor y = cutDepth.
    ''' </summary>
    Private Function DXF_Hinge_Lower(cnt As PointF, HoleDepth As Single, HoleDiamater As Single, HoleSpan As Single, CutoutDepth As Single, CutoutSpan As Single) As String

        Dim result As String = ""
        Dim cutSpan As Double = CutoutSpan / 2
        Dim cutDepth As Double = CutoutDepth
        Dim radhole As Double = HoleDiamater / 2
        Dim ThisSpan As Double = HoleSpan / 2
        Dim ThisDepth As Double = HoleDepth
        Dim ptHole As New PointF(ThisSpan, ThisDepth)
        ' Point on the hole circle at x = cutSpan, below its centre: y = HoleDepth − √(r² −
        ' (cutSpan − HoleSpan/2)²). A side more than r from the hole centre makes Sqrt return NaN.
        Dim ptY As PointF = calcY_endpoint(ptHole, radhole, cutSpan)
        ' Point on the hole circle at y = cutDepth, left of its centre. Example: HoleSpan 2,
        ' HoleDepth 0.5, diameter 0.5, CutoutSpan 2.2 and CutoutDepth 0.6 give hole (1, 0.5), ptY
        ' (1.1, 0.2709) and ptX (0.7709, 0.6).
        Dim ptX As PointF = calcX_endpoint(ptHole, radhole, cutDepth)
        Dim bV As Double = calcBulge(ptY, ptX, ptHole, radhole)

        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|Fabrication|"
        result += "100|AcDbPolyline|"
        result += " 90|     8|"
        result += " 70|     0|"
        result += " 43|0.0|"
        ' Eight vertices: start outside the edge and beyond the right side, step leadinY in, rise
        ' along the side, arc to the floor, cross it, arc back to the left side, and leave. With
        ' the example above and cnt (0,0): (1.2875,−0.1875), (1.1,0.0625), (1.1,0.2709),
        ' (0.7709,0.6), (−0.7709,0.6), (−1.1,0.2709), (−1.1,0.0625), (−1.2875,−0.1875).
        result += " 10|" & cnt.X + cutSpan + leadin & "| 20|" & cnt.Y - leadin & "|"
        result += " 10|" & cnt.X + cutSpan & "| 20|" & cnt.Y + leadinY & "|"
        result += " 10|" & cnt.X + cutSpan & "| 20|" & cnt.Y + ptY.Y & "|"
        result += " 42|" & bV & "|"
        result += " 10|" & cnt.X + ptX.X & "| 20|" & cnt.Y + cutDepth & "|"
        result += " 10|" & cnt.X - ptX.X & "| 20|" & cnt.Y + cutDepth & "|"
        result += " 42|" & bV & "|"
        result += " 10|" & cnt.X - cutSpan & "| 20|" & cnt.Y + ptY.Y & "|"
        result += " 10|" & cnt.X - cutSpan & "| 20|" & cnt.Y + leadinY & "|"
        result += " 10|" & cnt.X - cutSpan - leadin & "| 20|" & cnt.Y - leadin & "|"

        Return result

    End Function

    ''' <summary>
    ''' The same cutout into the top edge: every Y offset is taken downward from cnt and the bulges
    ''' are negated for the mirrored path.
    ''' </summary>
    Private Function DXF_Hinge_Upper(cnt As PointF, HoleDepth As Single, HoleDiamater As Single, HoleSpan As Single, CutoutDepth As Single, CutoutSpan As Single) As String

        Dim result As String = ""
        Dim cutSpan As Double = CutoutSpan / 2
        Dim cutDepth As Double = CutoutDepth
        Dim radhole As Double = HoleDiamater / 2
        Dim ThisSpan As Double = HoleSpan / 2
        Dim ThisDepth As Double = HoleDepth
        Dim ptHole As New PointF(ThisSpan, ThisDepth)
        Dim ptY As PointF = calcY_endpoint(ptHole, radhole, cutSpan)
        Dim ptX As PointF = calcX_endpoint(ptHole, radhole, cutDepth)
        Dim bV As Double = calcBulge(ptY, ptX, ptHole, radhole)

        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|Fabrication|"
        result += "100|AcDbPolyline|"
        result += " 90|     8|"
        result += " 70|     0|"
        result += " 43|0.0|"
        result += " 10|" & cnt.X + cutSpan + leadin & "| 20|" & cnt.Y + leadin & "|"
        result += " 10|" & cnt.X + cutSpan & "| 20|" & cnt.Y - leadinY & "|"
        result += " 10|" & cnt.X + cutSpan & "| 20|" & cnt.Y - ptY.Y & "|"
        result += " 42|" & -bV & "|"
        result += " 10|" & cnt.X + ptX.X & "| 20|" & cnt.Y - cutDepth & "|"
        result += " 10|" & cnt.X - ptX.X & "| 20|" & cnt.Y - cutDepth & "|"
        result += " 42|" & -bV & "|"
        result += " 10|" & cnt.X - cutSpan & "| 20|" & cnt.Y - ptY.Y & "|"
        result += " 10|" & cnt.X - cutSpan & "| 20|" & cnt.Y - leadinY & "|"
        result += " 10|" & cnt.X - cutSpan - leadin & "| 20|" & cnt.Y + leadin & "|"

        Return result

    End Function

    ''' <summary>
    ''' The same cutout into the left edge with local x and y swapped. ptY.Y becomes the X offset
    ''' along the sides, and ptX.X the Y offset on the floor at cnt.X + cutDepth; the bulges are
    ''' negated as for the top edge.
    ''' </summary>
    Private Function DXF_Hinge_Head(cnt As PointF, HoleDepth As Single, HoleDiamater As Single, HoleSpan As Single, CutoutDepth As Single, CutoutSpan As Single) As String

        Dim result As String = ""
        Dim cutSpan As Double = CutoutSpan / 2
        Dim cutDepth As Double = CutoutDepth
        Dim radhole As Double = HoleDiamater / 2
        Dim ThisSpan As Double = HoleSpan / 2
        Dim ThisDepth As Double = HoleDepth
        Dim ptHole As New PointF(ThisSpan, ThisDepth)
        Dim ptY As PointF = calcY_endpoint(ptHole, radhole, cutSpan)
        Dim ptX As PointF = calcX_endpoint(ptHole, radhole, cutDepth)
        Dim bV As Double = calcBulge(ptY, ptX, ptHole, radhole)

        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|Fabrication|"
        result += "100|AcDbPolyline|"
        result += " 90|     8|"
        result += " 70|     0|"
        result += " 43|0.0|"
        result += " 10|" & cnt.X - leadin & "| 20|" & cnt.Y + cutSpan + leadin & "|"
        result += " 10|" & cnt.X + leadinY & "| 20|" & cnt.Y + cutSpan & "|"
        result += " 10|" & cnt.X + ptY.Y & "| 20|" & cnt.Y + cutSpan & "|"
        result += " 42|" & -bV & "|"
        result += " 10|" & cnt.X + cutDepth & "| 20|" & cnt.Y + ptX.X & "|"
        result += " 10|" & cnt.X + cutDepth & "| 20|" & cnt.Y - ptX.X & "|"
        result += " 42|" & -bV & "|"
        result += " 10|" & cnt.X + ptY.Y & "| 20|" & cnt.Y - cutSpan & "|"
        result += " 10|" & cnt.X + leadinY & "| 20|" & cnt.Y - cutSpan & "|"
        result += " 10|" & cnt.X - leadin & "| 20|" & cnt.Y - cutSpan - leadin & "|"

        Return result

    End Function

    ''' <summary>
    ''' The same cutout into the right edge, opening toward −X, with the bottom edge's bulge signs.
    ''' </summary>
    Private Function DXF_Hinge_Foot(cnt As PointF, HoleDepth As Single, HoleDiamater As Single, HoleSpan As Single, CutoutDepth As Single, CutoutSpan As Single) As String

        Dim result As String = ""
        Dim cutSpan As Double = CutoutSpan / 2
        Dim cutDepth As Double = CutoutDepth
        Dim radhole As Double = HoleDiamater / 2
        Dim ThisSpan As Double = HoleSpan / 2
        Dim ThisDepth As Double = HoleDepth
        Dim ptHole As New PointF(ThisSpan, ThisDepth)
        Dim ptY As PointF = calcY_endpoint(ptHole, radhole, cutSpan)
        Dim ptX As PointF = calcX_endpoint(ptHole, radhole, cutDepth)
        Dim bV As Double = calcBulge(ptY, ptX, ptHole, radhole)

        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|Fabrication|"
        result += "100|AcDbPolyline|"
        result += " 90|     8|"
        result += " 70|     0|"
        result += " 43|0.0|"

        result += " 10|" & cnt.X + leadin & "| 20|" & cnt.Y + cutSpan + leadin & "|"
        result += " 10|" & cnt.X - leadinY & "| 20|" & cnt.Y + cutSpan & "|"
        result += " 10|" & cnt.X - ptY.Y & "| 20|" & cnt.Y + cutSpan & "|"
        result += " 42|" & bV & "|"
        result += " 10|" & cnt.X - cutDepth & "| 20|" & cnt.Y + ptX.X & "|"
        result += " 10|" & cnt.X - cutDepth & "| 20|" & cnt.Y - ptX.X & "|"
        result += " 42|" & bV & "|"
        result += " 10|" & cnt.X - ptY.Y & "| 20|" & cnt.Y - cutSpan & "|"
        result += " 10|" & cnt.X - leadinY & "| 20|" & cnt.Y - cutSpan & "|"
        result += " 10|" & cnt.X + leadin & "| 20|" & cnt.Y - cutSpan - leadin & "|"

        Return result

    End Function

    ''' <summary>
    ''' Clamp from a side, a five-value detail read as in DXF_Hinge, and a reference side from,
    ''' mapped to orientations the same way. from only matters when the detail selects a slot.
    ''' </summary>
    Public Function DXF_Clamp(side As side, center As PointF, detail As String, from As side) As String

        Dim hole As String = ""
        Dim parts As String() = Split(detail, ", ")

        Dim o As orient
        If side = DXFFab.side.bottom Then o = orient.Lower
        If side = DXFFab.side.left Then o = orient.Head
        If side = DXFFab.side.top Then o = orient.Upper
        If side = DXFFab.side.right Then o = orient.Foot

        Dim f As orient
        If from = DXFFab.side.bottom Then f = orient.Lower
        If from = DXFFab.side.left Then f = orient.Head
        If from = DXFFab.side.top Then f = orient.Upper
        If from = DXFFab.side.right Then f = orient.Foot

        hole = DXF_Clamp(o, center, parts(0), parts(1), parts(2), parts(3), parts(4), f)

        Return hole

    End Function

    ''' <summary>
    ''' A clamp turned by angle degrees (counterclockwise) about its centre, for a clamp on a
    ''' clipped edge: the clamp as the 4 argument form writes it, with every point turned.
    ''' </summary>
    Public Function DXF_Clamp(side As side, center As PointF, detail As String, from As side, angle As Single) As String
        ' Builds the unrotated clamp first, then rotates its coordinate tokens in place.
        Dim parts() As String = Split(DXF_Clamp(side, center, detail, from), "|")
        If angle = 0 Then Return Join(parts, "|")
        Dim a As Double = angle * Math.PI / 180
        ' Stopping at UBound − 3 keeps i + 3 inside the array. A "10" at i and a "20" at i + 2
        ' locate the x value at i + 1 and the y value at i + 3; Trim is needed because codes are
        ' written padded, as " 10".
        For i As Integer = 0 To UBound(parts) - 3
            If Trim(parts(i)) = "10" AndAlso Trim(parts(i + 2)) = "20" Then
                ' Rotation about center: x' = cx + x·cos a − y·sin a and y' = cy + x·sin a + y·cos
                ' a. Example: angle 90 takes center + (1, 0) to center + (0, 1). Bulge tokens are
                ' left unchanged, since a rotation does not alter a bulge.
                Dim x As Double = CDbl(parts(i + 1)) - center.X, y As Double = CDbl(parts(i + 3)) - center.Y
                parts(i + 1) = CStr(center.X + x * Math.Cos(a) - y * Math.Sin(a))
                parts(i + 3) = CStr(center.Y + x * Math.Sin(a) + y * Math.Cos(a))
            End If
        Next
        Return Join(parts, "|")
    End Function

    ''' <summary>
    ''' Chooses the feature from the two spans, in this order. Both positive gives a hinge-style
    ''' cutout. CutoutSpan 0 with HoleSpan positive gives two holes, and CutoutSpan −1 gives a slot
    ''' HoleSpan long turned by from. Any other CutoutSpan 0 gives one hole; anything left (positive
    ''' CutoutSpan with HoleSpan ≤ 0, or another negative) gives a single-hole notch. Only the first
    ''' case reads CutoutDepth.
    ''' </summary>
    Public Function DXF_Clamp(Orientation As orient, Center As PointF, HoleDepth As Single, HoleDiameter As Single, HoleSpan As Single, CutoutDepth As Single, CutoutSpan As Single, from As orient) As String

        Dim result As String = ""

        If CutoutSpan > 0 And HoleSpan > 0 Then

            Select Case Orientation
                Case orient.Upper
                    result = DXF_Hinge_Upper(Center, HoleDepth, HoleDiameter, HoleSpan, CutoutDepth, CutoutSpan)
                Case orient.Lower
                    result = DXF_Hinge_Lower(Center, HoleDepth, HoleDiameter, HoleSpan, CutoutDepth, CutoutSpan)
                Case orient.Head
                    result = DXF_Hinge_Head(Center, HoleDepth, HoleDiameter, HoleSpan, CutoutDepth, CutoutSpan)
                Case orient.Foot
                    result = DXF_Hinge_Foot(Center, HoleDepth, HoleDiameter, HoleSpan, CutoutDepth, CutoutSpan)
            End Select

        ElseIf CutoutSpan = 0 And HoleSpan > 0 Then

            ' Half the span on either side of Center along the edge: X for the top and bottom
            ' edges, Y for the left and right. Example: HoleSpan 3 at Center (20, 0) on the bottom
            ' edge gives edge points (18.5, 0) and (21.5, 0), each then moved HoleDepth in.
            Dim d As Single = HoleSpan / 2
            Select Case Orientation
                Case orient.Upper
                    result = DXF_Hole(orient.Upper, New PointF(Center.X - d, Center.Y), HoleDepth, HoleDiameter)
                    result += DXF_Hole(orient.Upper, New PointF(Center.X + d, Center.Y), HoleDepth, HoleDiameter)
                Case orient.Lower
                    result = DXF_Hole(orient.Lower, New PointF(Center.X - d, Center.Y), HoleDepth, HoleDiameter)
                    result += DXF_Hole(orient.Lower, New PointF(Center.X + d, Center.Y), HoleDepth, HoleDiameter)

                Case orient.Head
                    result = DXF_Hole(orient.Head, New PointF(Center.X, Center.Y - d), HoleDepth, HoleDiameter)
                    result += DXF_Hole(orient.Head, New PointF(Center.X, Center.Y + d), HoleDepth, HoleDiameter)
                Case orient.Foot
                    result = DXF_Hole(orient.Foot, New PointF(Center.X, Center.Y - d), HoleDepth, HoleDiameter)
                    result += DXF_Hole(orient.Foot, New PointF(Center.X, Center.Y + d), HoleDepth, HoleDiameter)
            End Select

        ElseIf CutoutSpan = -1 Then

            ' The slot starts at Center with HoleSpan as its length; DXF_Slot sets its direction
            ' from the orientation and from.
            Select Case Orientation
                Case orient.Upper
                    result = DXF_Slot(orient.Upper, Center, HoleDepth, HoleDiameter, HoleSpan, from)
                Case orient.Lower
                    result = DXF_Slot(orient.Lower, Center, HoleDepth, HoleDiameter, HoleSpan, from)
                Case orient.Head
                    result = DXF_Slot(orient.Head, Center, HoleDepth, HoleDiameter, HoleSpan, from)
                Case orient.Foot
                    result = DXF_Slot(orient.Foot, Center, HoleDepth, HoleDiameter, HoleSpan, from)
            End Select

        ElseIf CutoutSpan = 0 Then
            Select Case Orientation
                Case orient.Upper
                    result = DXF_Hole(orient.Upper, Center, HoleDepth, HoleDiameter)
                Case orient.Lower
                    result = DXF_Hole(orient.Lower, Center, HoleDepth, HoleDiameter)
                Case orient.Head
                    result = DXF_Hole(orient.Head, Center, HoleDepth, HoleDiameter)
                Case orient.Foot
                    result = DXF_Hole(orient.Foot, Center, HoleDepth, HoleDiameter)
            End Select


        Else
            Select Case Orientation
                Case orient.Upper
                    result = DXF_Clamp_Upper(Center, HoleDepth, HoleDiameter, CutoutSpan)
                Case orient.Lower
                    result = DXF_Clamp_Lower(Center, HoleDepth, HoleDiameter, CutoutSpan)
                Case orient.Head
                    result = DXF_Clamp_Head(Center, HoleDepth, HoleDiameter, CutoutSpan)
                Case orient.Foot
                    result = DXF_Clamp_Foot(Center, HoleDepth, HoleDiameter, CutoutSpan)
            End Select
        End If
        Return result

    End Function

    ''' <summary>
    ''' Notch into the bottom edge, CutoutSpan wide, closed by one hole of HoleDiameter at HoleDepth
    ''' above cnt. It has six vertices and a single arc of that hole between s and e.
    ''' </summary>
    Private Function DXF_Clamp_Lower(cnt As PointF, HoleDepth As Single, HoleDiameter As Single, CutoutSpan As Single) As String

        Dim result As String = ""
        Dim cutSpan As Double = CutoutSpan / 2
        Dim radhole As Double = HoleDiameter / 2
        Dim ptDepth As Double = HoleDepth
        Dim ptHole As PointF = New PointF(cnt.X, cnt.Y + ptDepth)
        Dim ptLine As PointF = New PointF(cnt.X, cnt.Y + HoleDepth)
        Dim ptX As PointF = New PointF(cnt.X + cutSpan, cnt.Y)
        ' h is the distance from the hole centre to the notch's corner on the edge, √(cutSpan² +
        ' HoleDepth²). eg is the tangent length from that corner to the hole circle, ln = eg −
        ' HoleDepth, and b = √(ln² + r²) − r.
        Dim h As Double = GetDistance(ptLine, ptX)
        ' Needs h ≥ r, or Sqrt gives NaN. Example: CutoutSpan 2, HoleDepth 0.5, diameter 0.5 gives
        ' h 1.1180, eg 1.0897, ln 0.5897 and b 0.3905.
        Dim eg As Double = Math.Sqrt((h ^ 2) - (radhole ^ 2))
        Dim ln As Double = eg - HoleDepth
        Dim hp As Double = Math.Sqrt((ln ^ 2) + (radhole ^ 2))
        Dim b As Double = hp - radhole
        ' s and e lie ln beyond the hole centre, offset r − b to either side of it. calcBulge then
        ' takes the arc between them about the hole centre.
        Dim s As PointF = New PointF(ptHole.X + radhole - b, ptHole.Y + ln)
        Dim e As PointF = New PointF(ptHole.X - radhole + b, ptHole.Y + ln)
        Dim bV As Double = calcBulge(s, e, ptHole, radhole)

        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|Fabrication|"
        result += "100|AcDbPolyline|"
        result += " 90|     6|"
        result += " 70|     0|"
        result += " 43|0.0|"
        ' Lead-in and lead-out follow the hinge cutouts: start leadin outside the edge and beyond
        ' the side, then step leadinY in.
        result += " 10|" & cnt.X + cutSpan + leadin & "| 20|" & cnt.Y - leadin & "|"
        result += " 10|" & cnt.X + cutSpan & "| 20|" & cnt.Y + leadinY & "|"
        result += " 10|" & s.X & "| 20|" & s.Y & "|"
        result += " 42|" & bV & "|"
        result += " 10|" & e.X & "| 20|" & e.Y & "|"
        result += " 10|" & cnt.X - cutSpan & "| 20|" & cnt.Y + leadinY & "|"
        result += " 10|" & cnt.X - cutSpan - leadin & "| 20|" & cnt.Y - leadin & "|"

        Return result

    End Function

    ''' <summary>
    ''' Top edge version: the hole centre lies HoleDepth below cnt, and s and e lie ln further down.
    ''' The bulge comes from calcBulge with inverted and is negated in the output.
    ''' </summary>
    Private Function DXF_Clamp_Upper(cnt As PointF, HoleDepth As Single, HoleDiameter As Single, CutoutSpan As Single) As String

        Dim result As String = ""
        Dim cutSpan As Double = CutoutSpan / 2
        Dim radhole As Double = HoleDiameter / 2
        Dim ptDepth As Double = HoleDepth
        Dim ptHole As PointF = New PointF(cnt.X, cnt.Y - ptDepth)
        Dim ptLine As PointF = New PointF(cnt.X, cnt.Y + HoleDepth)
        Dim ptX As PointF = New PointF(cnt.X + cutSpan, cnt.Y)
        Dim h As Double = GetDistance(ptLine, ptX)
        Dim eg As Double = Math.Sqrt((h ^ 2) - (radhole ^ 2))
        Dim ln As Double = eg - HoleDepth
        Dim hp As Double = Math.Sqrt((ln ^ 2) + (radhole ^ 2))
        Dim b As Double = hp - radhole
        Dim s As PointF = New PointF(ptHole.X + radhole - b, ptHole.Y - ln)
        Dim e As PointF = New PointF(ptHole.X - radhole + b, ptHole.Y - ln)
        Dim bV As Double = calcBulge(s, e, ptHole, radhole, True)

        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|Fabrication|"
        result += "100|AcDbPolyline|"
        result += " 90|     6|"
        result += " 70|     0|"
        result += " 43|0.0|"
        result += " 10|" & cnt.X + cutSpan + leadin & "| 20|" & cnt.Y + leadin & "|"
        result += " 10|" & cnt.X + cutSpan & "| 20|" & cnt.Y - leadinY & "|"
        result += " 10|" & s.X & "| 20|" & s.Y & "|"
        result += " 42|" & -bV & "|"
        result += " 10|" & e.X & "| 20|" & e.Y & "|"
        result += " 10|" & cnt.X - cutSpan & "| 20|" & cnt.Y - leadinY & "|"
        result += " 10|" & cnt.X - cutSpan - leadin & "| 20|" & cnt.Y + leadin & "|"

        Return result

    End Function

    ''' <summary>
    ''' Left edge version: the hole centre lies HoleDepth right of cnt, and the notch sides are at
    ''' cnt.Y ± cutSpan. s and e lie ln further in X, with their r − b offsets taken along Y.
    ''' </summary>
    Private Function DXF_Clamp_Head(cnt As PointF, HoleDepth As Single, HoleDiameter As Single, CutoutSpan As Single) As String

        Dim result As String = ""
        Dim cutSpan As Double = CutoutSpan / 2
        Dim radhole As Double = HoleDiameter / 2
        Dim ptDepth As Double = HoleDepth
        Dim ptHole As PointF = New PointF(cnt.X + ptDepth, cnt.Y)
        Dim ptLine As PointF = New PointF(cnt.X + HoleDepth, cnt.Y)
        Dim ptX As PointF = New PointF(cnt.X, cnt.Y + cutSpan)
        Dim h As Double = GetDistance(ptLine, ptX)
        Dim eg As Double = Math.Sqrt((h ^ 2) - (radhole ^ 2))
        Dim ln As Double = eg - HoleDepth
        Dim hp As Double = Math.Sqrt((ln ^ 2) + (radhole ^ 2))
        Dim b As Double = hp - radhole
        Dim s As PointF = New PointF(ptHole.X + ln, ptHole.Y + radhole - b)
        Dim e As PointF = New PointF(ptHole.X + ln, ptHole.Y - radhole + b)
        Dim bV As Double = calcBulge(s, e, ptHole, radhole, True)

        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|Fabrication|"
        result += "100|AcDbPolyline|"
        result += " 90|     6|"
        result += " 70|     0|"
        result += " 43|0.0|"
        result += " 10|" & cnt.X - leadin & "| 20|" & cnt.Y + cutSpan + leadin & "|"
        result += " 10|" & cnt.X + leadinY & "| 20|" & cnt.Y + cutSpan & "|"
        result += " 10|" & s.X & "| 20|" & s.Y & "|"
        result += " 42|" & -bV & "|"
        result += " 10|" & e.X & "| 20|" & e.Y & "|"
        result += " 10|" & cnt.X + leadinY & "| 20|" & cnt.Y - cutSpan & "|"
        result += " 10|" & cnt.X - leadin & "| 20|" & cnt.Y - cutSpan - leadin & "|"

        Return result

    End Function

    ''' <summary>
    ''' Right edge version, opening toward −X, with the uninverted bulge written as is.
    ''' </summary>
    Private Function DXF_Clamp_Foot(cnt As PointF, HoleDepth As Single, HoleDiameter As Single, CutoutSpan As Single) As String

        Dim result As String = ""
        Dim cutSpan As Double = CutoutSpan / 2
        Dim radhole As Double = HoleDiameter / 2
        Dim ptDepth As Double = HoleDepth
        Dim ptHole As PointF = New PointF(cnt.X - ptDepth, cnt.Y)
        Dim ptLine As PointF = New PointF(cnt.X + HoleDepth, cnt.Y)
        Dim ptX As PointF = New PointF(cnt.X, cnt.Y + cutSpan)
        Dim h As Double = GetDistance(ptLine, ptX)
        Dim eg As Double = Math.Sqrt((h ^ 2) - (radhole ^ 2))
        Dim ln As Double = eg - HoleDepth
        Dim hp As Double = Math.Sqrt((ln ^ 2) + (radhole ^ 2))
        Dim b As Double = hp - radhole
        Dim s As PointF = New PointF(ptHole.X - ln, ptHole.Y + radhole - b)
        Dim e As PointF = New PointF(ptHole.X - ln, ptHole.Y - radhole + b)
        Dim bV As Double = calcBulge(s, e, ptHole, radhole)

        result += "  0|LWPOLYLINE|"
        result += "  5|" & NextEntityHandle() & "|"
        result += "330|58|"
        result += "100|AcDbEntity|"
        result += "  8|Fabrication|"
        result += "100|AcDbPolyline|"
        result += " 90|     6|"
        result += " 70|     0|"
        result += " 43|0.0|"
        result += " 10|" & cnt.X + leadin & "| 20|" & cnt.Y + cutSpan + leadin & "|"
        result += " 10|" & cnt.X - leadinY & "| 20|" & cnt.Y + cutSpan & "|"
        result += " 10|" & s.X & "| 20|" & s.Y & "|"
        result += " 42|" & bV & "|"
        result += " 10|" & e.X & "| 20|" & e.Y & "|"
        result += " 10|" & cnt.X - leadinY & "| 20|" & cnt.Y - cutSpan & "|"
        result += " 10|" & cnt.X + leadin & "| 20|" & cnt.Y - cutSpan - leadin & "|"

        Return result

    End Function

    ''' <summary>
    ''' Point on the circle of radius rad about cnt at height alongY, on the smaller-X side: x =
    ''' cnt.X − √(rad² − (alongY − cnt.Y)²). It gives NaN when alongY is more than rad from cnt.Y.
    ''' </summary>
    Private Function calcX_endpoint(cnt As PointF, rad As Double, alongY As Double) As PointF

        Dim pnt As PointF = cnt
        Dim radius As Double = rad
        Dim Y As Double = alongY
        Dim radiusSq As Double = Math.Pow(radius, 2)
        Dim yLen As Double = Math.Pow(Y - pnt.Y, 2)
        Dim xLen As Double = pnt.X - Math.Sqrt(radiusSq - yLen)
        Dim result As New PointF(xLen, Y)

        Return result

    End Function

    ''' <summary>
    ''' Point on the circle at x = alongX, on the smaller-Y side: y = cnt.Y − √(rad² − (alongX −
    ''' cnt.X)²).
    ''' </summary>
    Private Function calcY_endpoint(cnt As PointF, rad As Double, alongX As Double) As PointF

        Dim pnt As PointF = cnt
        Dim radius As Double = rad
        Dim X As Double = alongX
        Dim radiusSq As Double = Math.Pow(radius, 2)
        Dim xLen As Double = Math.Pow(X - pnt.X, 2)
        Dim yLen As Double = pnt.Y - Math.Sqrt(radiusSq - xLen)
        Dim result As New PointF(X, yLen)

        Return result

    End Function


    ''' <summary>
    ''' Bulge for the arc from p1 to p2 about cnt: tan of a quarter of the angle calcAngle returns,
    ''' as DXF group 42 takes it. calcAngle returns an absolute value below 3π/2, so the result is
    ''' never negative; callers set the direction by negating it.
    ''' </summary>
    Private Function calcBulge(p1 As PointF, p2 As PointF, cnt As PointF, rad As Double, Optional inverted As Boolean = False) As Double

        Dim ang As Double = calcAngle(p1, p2, cnt, inverted)
        Dim result As Double = Math.Tan(ang / 4)

        Return result

    End Function

    ''' <summary>
    ''' Bulge from chord length alone: the law of cosines gives the central angle from cos θ = (2r²
    ''' − d²) / (2r²). Example: a chord equal to the radius gives cos θ 0.5, θ 60° and bulge tan 15°
    ''' ≈ 0.268. A chord longer than 2r makes Acos return NaN.
    ''' </summary>
    Private Function calcBulge(p1 As PointF, p2 As PointF, rad As Double) As Double

        Dim dis As Double = Math.Sqrt((p2.X - p1.X) * (p2.X - p1.X) + (p2.Y - p1.Y) * (p2.Y - p1.Y))
        Dim angR As Double = Math.Acos((2 * rad * rad - (dis * dis)) / (2 * rad * rad))
        Dim result As Double = Math.Tan(angR * 0.25)

        Return result

    End Function

    ''' <summary>
    ''' a is the cross product of the vectors from cnt to p1 and to p2, and b is their negated dot
    ''' product. Atan(a/b) is therefore the angle between them folded into (−π/2, π/2). When b is 0
    ''' the Double division gives ±Infinity, and Atan returns ±π/2.
    ''' </summary>
    Private Function calcAngle(p1 As PointF, p2 As PointF, cnt As PointF, inverted As Boolean) As Double

        Dim a As Double = (p1.Y * (cnt.X - p2.X) + cnt.Y * (p2.X - p1.X) + p2.Y * (p1.X - cnt.X))
        Dim b As Double = ((p1.X - cnt.X) * (cnt.X - p2.X) + (p1.Y - cnt.Y) * (cnt.Y - p2.Y))
        Dim r As Double = a / b
        Dim radAng As Double = Math.Atan(r)
        Dim mid As PointF = getMidpoint(p1, p2)
        ' The branches shift the folded angle by π, depending on where cnt lies against the
        ' chord's midpoint and on inverted; the first matching branch wins. Only the magnitude is
        ' returned.
        If (cnt.X >= mid.X OrElse cnt.Y >= mid.Y) And inverted = False Then
            radAng -= Math.PI
        ElseIf (cnt.X = p2.X OrElse cnt.Y < mid.Y) And inverted = False Then
            radAng -= Math.PI
        ElseIf (cnt.X <= mid.X OrElse cnt.Y <= mid.Y) And inverted = True Then
            radAng += Math.PI
        ElseIf (cnt.X = p2.X OrElse cnt.Y > mid.Y) And inverted = True Then
            radAng += Math.PI
        End If

        Return Math.Abs(radAng)

    End Function

    Private Function getMidpoint(p1 As PointF, p2 As PointF) As PointF

        Dim result As New PointF((p1.X + p2.X) / 2, (p1.Y + p2.Y) / 2)
        Return result

    End Function

    ''' <summary>
    ''' Straight-line distance, used for the clip cut's direction and the clamp notch geometry.
    ''' </summary>
    Private Function GetDistance(p1 As PointF, p2 As PointF) As Double

        Dim result As Double = Math.Sqrt((p2.X - p1.X) ^ 2 + (p2.Y - p1.Y) ^ 2)
        Return result

    End Function


End Module
