Imports System.Drawing.Drawing2D

''' <summary>
''' Drawing pieces shared by the cDraw panel classes: dimension lines, outage labels, edge texts
''' and the bug mark, on the quote picture of a lite (about 400 x 650 points).
''' </summary>
Public Module mDrawCommon
    Public red As Brush = Brushes.Red
    Private dimFont As New Font("Arial", 10)
    Private edgeFont As New Font("Arial", 8)
    Private boldFont As New Font("Arial", 10, FontStyle.Bold)

    Public Function midPt(ByVal p1 As Point, ByVal p2 As Point) As Point
        Return New Point((p1.X + p2.X) \ 2, (p1.Y + p2.Y) \ 2)
    End Function

    ''' <summary>
    ''' The text of a miter for an edge, e.g. 45 gives "45 deg Miter" and -22.5 gives
    ''' "Reverse 22 1/2 deg Miter". No miter gives "".
    ''' </summary>
    Public Function LongMiterDesc(ByVal miter As Single) As String
        If miter = 0 Then Return ""
        Return IIf(miter < 0, "Reverse ", "") & Frac(Math.Abs(miter)) & " deg Miter"
    End Function

    ''' <summary>
    ''' Text centred on x, y; vertical turns it to read bottom to top.
    ''' </summary>
    Public Sub DrawTextCentered(ByVal grf As Graphics, ByVal x As Single, ByVal y As Single, ByVal txt As String, ByVal vertical As Boolean, ByVal fnt As Font, ByVal br As Brush)
        If txt Is Nothing OrElse txt = "" Then Exit Sub
        If fnt Is Nothing Then fnt = dimFont
        If br Is Nothing Then br = Brushes.Black
        Dim sz As SizeF = grf.MeasureString(txt, fnt)
        Dim st As GraphicsState = grf.Save()
        grf.TranslateTransform(x, y)
        If vertical Then grf.RotateTransform(-90)
        grf.DrawString(txt, fnt, br, -sz.Width / 2, -sz.Height / 2)
        grf.Restore(st)
    End Sub

    ''' <summary>
    ''' Text that starts at pt.
    ''' </summary>
    Public Sub DrawTextLeft(ByVal grf As Graphics, ByVal pt As Point, ByVal txt As String, ByVal bold As Boolean, Optional ByVal fnt As Font = Nothing)
        If fnt Is Nothing Then fnt = IIf(bold, boldFont, dimFont)
        grf.DrawString(txt, fnt, Brushes.Black, pt.X, pt.Y)
    End Sub

    ''' <summary>
    ''' Text that ends at pt.
    ''' </summary>
    Public Sub DrawTextRight(ByVal grf As Graphics, ByVal pt As Point, ByVal txt As String, ByVal bold As Boolean, Optional ByVal fnt As Font = Nothing)
        If fnt Is Nothing Then fnt = IIf(bold, boldFont, dimFont)
        Dim sz As SizeF = grf.MeasureString(txt, fnt)
        grf.DrawString(txt, fnt, Brushes.Black, pt.X - sz.Width, pt.Y)
    End Sub

    ''' <summary>
    ''' Edge text (polish, miter) centred along a horizontal edge from p1 to p2, just inside it.
    ''' </summary>
    Public Sub DrawTextHorizontal(ByVal grf As Graphics, ByVal p1 As Point, ByVal p2 As Point, ByVal txt As String)
        Dim m As Point = midPt(p1, p2)
        Dim sz As SizeF = grf.MeasureString(txt, edgeFont)
        DrawTextCentered(grf, m.X, m.Y + sz.Height, txt, False, edgeFont, Brushes.Black)
    End Sub

    ''' <summary>
    ''' Edge text along the left edge from p1 to p2, reading upwards just inside the edge.
    ''' </summary>
    Public Sub DrawTextLeftVertical(ByVal grf As Graphics, ByVal p1 As Point, ByVal p2 As Point, ByVal txt As String)
        Dim m As Point = midPt(p1, p2)
        Dim sz As SizeF = grf.MeasureString(txt, edgeFont)
        DrawTextCentered(grf, m.X + sz.Height, m.Y, txt, True, edgeFont, Brushes.Black)
    End Sub

    ''' <summary>
    ''' Edge text along the right edge from p1 to p2, reading upwards just inside the edge.
    ''' </summary>
    Public Sub DrawTextRightVertical(ByVal grf As Graphics, ByVal p1 As Point, ByVal p2 As Point, ByVal txt As String)
        Dim m As Point = midPt(p1, p2)
        Dim sz As SizeF = grf.MeasureString(txt, edgeFont)
        DrawTextCentered(grf, m.X - sz.Height, m.Y, txt, True, edgeFont, Brushes.Black)
    End Sub

    ''' <summary>
    ''' A dimension line from p1 to p2 with arrow heads and the value as a fraction at its middle:
    ''' beside a level line on the side away from the panel corner ref (labelGap points further
    ''' out), across a plumb line over a white box, so that it stays inside the picture.
    ''' </summary>
    Public Sub addLineWithArrowsAndLabel(ByVal grf As Graphics, ByVal p1 As Point, ByVal p2 As Point, ByVal value As Single, ByVal ref As Point, Optional ByVal labelGap As Integer = 0)
        Using pn As New Pen(Color.Black, 1)
            pn.StartCap = LineCap.ArrowAnchor
            pn.EndCap = LineCap.ArrowAnchor
            grf.DrawLine(pn, p1, p2)
        End Using
        Dim txt As String = Frac(value)
        Dim m As Point = midPt(p1, p2)
        Dim sz As SizeF = grf.MeasureString(txt, dimFont)
        Dim x As Single = m.X - sz.Width / 2
        Dim y As Single = m.Y - sz.Height / 2
        If Math.Abs(p1.Y - p2.Y) <= Math.Abs(p1.X - p2.X) Then
            y = IIf(m.Y <= ref.Y, m.Y - sz.Height - 2 - labelGap, m.Y + 2 + labelGap)
        End If
        grf.FillRectangle(Brushes.White, x, y, sz.Width, sz.Height)
        grf.DrawString(txt, dimFont, Brushes.Black, x, y)
    End Sub

    ''' <summary>
    ''' An outage amount beside the left edge at xy: plumb (vertical) outages go outside the edge,
    ''' level ones above the point.
    ''' </summary>
    Public Sub addOutageLabelLeft(ByVal grf As Graphics, ByVal xy As Point, ByVal txt As String, ByVal vertical As Boolean)
        Dim sz As SizeF = grf.MeasureString(txt, dimFont)
        If vertical Then
            grf.DrawString(txt, dimFont, red, xy.X - sz.Width - 4, xy.Y)
        Else
            grf.DrawString(txt, dimFont, red, xy.X, xy.Y - sz.Height - 2)
        End If
    End Sub

    ''' <summary>
    ''' An outage amount beside the right edge at xy, as addOutageLabelLeft for the right side.
    ''' </summary>
    Public Sub addOutageLabelRight(ByVal grf As Graphics, ByVal xy As Point, ByVal txt As String, ByVal vertical As Boolean)
        Dim sz As SizeF = grf.MeasureString(txt, dimFont)
        If vertical Then
            grf.DrawString(txt, dimFont, red, xy.X + 4, xy.Y)
        Else
            grf.DrawString(txt, dimFont, red, xy.X - sz.Width, xy.Y - sz.Height - 2)
        End If
    End Sub

    ''' <summary>
    ''' The temper bug (stamp) in the corner at pt, set inward: to the left of a right corner
    ''' (rightCorner True) or to the right of a left corner.
    ''' </summary>
    Public Sub BugMark(ByVal grf As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal rightCorner As Boolean)
        BugMark(grf, New Point(x, y), rightCorner)
    End Sub
    Public Sub BugMark(ByVal grf As Graphics, ByVal pt As Point, Optional ByVal rightCorner As Boolean = False)
        Const w As Integer = 26, h As Integer = 12
        Dim x As Integer = IIf(rightCorner, pt.X - 4 - w, pt.X + 4)
        Dim y As Integer = IIf(pt.Y > 325, pt.Y - 4 - h, pt.Y + 4)
        grf.DrawRectangle(Pens.Blue, x, y, w, h)
        DrawTextCentered(grf, x + w / 2, y + h / 2, "BUG", False, edgeFont, Brushes.Blue)
    End Sub

#Region "Glass info and top view"
    ''' <summary>
    ''' The heading of a lite's picture: the piece name and quantity at the left, thickness and
    ''' glass at the right, and below them the tag and a stock door part when there is one.
    ''' </summary>
    Public Sub GlassInfo(ByVal grf As Graphics, ByVal pnl As Object)
        DrawTextLeft(grf, New Point(5, 2), pnl.panelName & "   Qty " & pnl.Quantity, True)
        DrawTextRight(grf, New Point(395, 2), pnl.GlassThick & """ " & pnl.GlassColor, True)
        If pnl.tag <> "" Then DrawTextLeft(grf, New Point(5, 17), "Tag: " & pnl.tag, False, edgeFont)
        If pnl.StockDoorPart <> "" Then DrawTextRight(grf, New Point(395, 17), "Stock " & pnl.StockDoorPart, False, edgeFont)
    End Sub

    ''' <summary>
    ''' The top edge seen from above, over the panel frame (x 100 to 300): a strip the glass
    ''' thickness deep whose ends lean with the left and right miters (a reverse miter leans the
    ''' other way), with the miter angle beside each mitered end.
    ''' </summary>
    Public Sub DoTopDown(ByVal grf As Graphics, ByVal pnl As Object)
        Const y As Integer = 32, t As Integer = 6
        Dim mL As Single = pnl.MiterL, mR As Single = pnl.MiterR
        Dim dl As Single = CSng(t * Math.Tan(Math.Min(Math.Abs(mL), 60) * Math.PI / 180)) * Math.Sign(mL)
        Dim dr As Single = CSng(t * Math.Tan(Math.Min(Math.Abs(mR), 60) * Math.PI / 180)) * Math.Sign(mR)
        Dim pts() As PointF = {New PointF(100, y), New PointF(300, y), New PointF(300 - dr, y + t), New PointF(100 + dl, y + t)}
        grf.FillPolygon(Brushes.LightCyan, pts)
        grf.DrawPolygon(Pens.Black, pts)
        If mL <> 0 Then DrawTextRight(grf, New Point(96, y - 4), Frac(mL) & "°", False, edgeFont)
        If mR <> 0 Then DrawTextLeft(grf, New Point(304, y - 4), Frac(mR) & "°", False, edgeFont)
    End Sub

    ''' <summary>
    ''' The full (block) width and height of a notched, double notched or clipped lite, written in
    ''' the cut-away part of the frame: on the left (leftSide) or right, at the top for a clipped
    ''' corner (clipTop) or at the bottom for a notch.
    ''' </summary>
    Public Sub DrawOptHelp(ByVal grf As Graphics, ByVal width As Single, ByVal height As Single, ByVal leftSide As Boolean, Optional ByVal clipTop As Boolean = False)
        Dim y As Integer = IIf(clipTop, 104, 518)
        Dim txt() As String = {"W " & Frac(width), "H " & Frac(height)}
        For i As Integer = 0 To 1
            If leftSide Then
                grf.DrawString(txt(i), edgeFont, Brushes.Gray, 104, y + i * 12)
            Else
                Dim sz As SizeF = grf.MeasureString(txt(i), edgeFont)
                grf.DrawString(txt(i), edgeFont, Brushes.Gray, 296 - sz.Width, y + i * 12)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Glass Tracker code of a glass: thickness code, glass code and T for tempered, e.g. "3/8"
    ''' (or "38") Clear gives "38CLT" and "3/16" Rain gives "36RNT".
    ''' </summary>
    Public Function GTColorCode(ByVal thick As String, ByVal glass As String) As String
        Dim t As String = Replace(Replace(Trim(thick), """", ""), "/", "")
        If t = "316" Then t = "36"
        Dim g As String
        Select Case Trim(glass)
            Case "Clear" : g = "CL"
            Case "Clear Shower Guard" : g = "CLSG"
            Case "Low Iron", "LowE" : g = "LI"
            Case "Low Iron Shower Guard", "LowE_SG" : g = "LISG"
            Case "Satin Etched", "Satin" : g = "SE"
            Case "Satin Etched Low Iron", "SatinLowE" : g = "SELI"
            Case "Rain" : g = "RN"
            Case "Pattern 62", "Pattern62" : g = "P62"
            Case "Aquatex" : g = "AQ"
            Case "Grey", "Gray" : g = "GR"
            Case "Bronze" : g = "BZ"
            Case "Droplets" : g = "DR"
            Case "Glue Chip", "GlueChip" : g = "GC"
            Case "Obscure" : g = "OB"
            Case Else : g = UCase(Left(Replace(Trim(glass), " ", ""), 2))
        End Select
        Return t & g & "T"
    End Function
#End Region

#Region "Hardware on the panel"
    Private ReadOnly fabPen As New Pen(Color.Blue, 1)
    Private Const fabScale As Single = 8     ' points per inch of a cutout on the panel picture

    Private Function ptAlong(ByVal p1 As PointF, ByVal p2 As PointF, ByVal part As Single) As PointF
        part = Math.Max(0, Math.Min(1, part))
        Return New PointF(p1.X + (p2.X - p1.X) * part, p1.Y + (p2.Y - p1.Y) * part)
    End Function
    Private Function unitVec(ByVal p1 As PointF, ByVal p2 As PointF) As PointF
        Dim d As Single = CSng(Math.Sqrt((p2.X - p1.X) ^ 2 + (p2.Y - p1.Y) ^ 2))
        If d = 0 Then Return New PointF(0, -1)
        Return New PointF((p2.X - p1.X) / d, (p2.Y - p1.Y) / d)
    End Function
    ''' <summary>
    ''' The normal of edge direction u at p that points into the glass, taken as the side towards
    ''' the middle of the frame (200, 325).
    ''' </summary>
    Private Function inwardVec(ByVal p As PointF, ByVal u As PointF) As PointF
        Dim n As New PointF(-u.Y, u.X)
        If (200 - p.X) * n.X + (325 - p.Y) * n.Y < 0 Then n = New PointF(u.Y, -u.X)
        Return n
    End Function
    Private Function offsetPt(ByVal p As PointF, ByVal u As PointF, ByVal a As Single, ByVal n As PointF, ByVal b As Single) As PointF
        Return New PointF(p.X + u.X * a + n.X * b, p.Y + u.Y * a + n.Y * b)
    End Function
    Private Function toDetail(ByVal detail As Object) As cutoutDetails
        If IsNumeric(detail) Then Return CType(CInt(detail), cutoutDetails)
        Return cutoutDetails.none
    End Function

    ''' <summary>
    ''' One cutout on the edge at pt (u along the edge, n into the glass) drawn from the measures
    ''' of its detail (hole depth, hole diameter, hole span, cutout depth, cutout span): the notch
    ''' (U, V or square), its holes or a slot; a detail without measures gets a small clamp block.
    ''' The offset text is written along a dashed line from the measuring end "from" to the cutout.
    ''' </summary>
    Private Sub drawEdgeFab(ByVal grf As Graphics, ByVal pt As PointF, ByVal u As PointF, ByVal n As PointF, ByVal detail As cutoutDetails, ByVal from As PointF, ByVal offset As Single)
        Dim v() As String = Split(getCutoutDetails(detail), ",")
        Dim m(4) As Single
        For i As Integer = 0 To Math.Min(4, UBound(v))
            m(i) = CSng(Val(Trim(v(i)))) * fabScale
        Next
        If UBound(v) < 4 Then
            grf.DrawPolygon(fabPen, {offsetPt(pt, u, -5, n, 0), offsetPt(pt, u, -5, n, 8), offsetPt(pt, u, 5, n, 8), offsetPt(pt, u, 5, n, 0)})
        Else
            Dim cs As Single = m(4) / 2, cd As Single = m(3)
            If isThumbCutout(detail) Then
                grf.DrawBezier(fabPen, offsetPt(pt, u, -cs, n, 0), offsetPt(pt, u, -cs, n, cs * 1.3F), offsetPt(pt, u, cs, n, cs * 1.3F), offsetPt(pt, u, cs, n, 0))
            ElseIf isVeeCutout(detail) Then
                grf.DrawLines(fabPen, {offsetPt(pt, u, -cs, n, 0), offsetPt(pt, u, 0, n, cs), offsetPt(pt, u, cs, n, 0)})
            ElseIf cs > 0 And cd > 0 Then
                grf.DrawLines(fabPen, {offsetPt(pt, u, -cs, n, 0), offsetPt(pt, u, -cs, n, cd), offsetPt(pt, u, cs, n, cd), offsetPt(pt, u, cs, n, 0)})
            End If
            Dim r As Single = Math.Max(m(1) / 2, 1.5F)
            If m(4) < 0 Then
                ' a slot: hole span long, across the edge
                Dim a As PointF = offsetPt(pt, u, 0, n, m(0)), b As PointF = offsetPt(pt, u, 0, n, m(0) + m(2))
                grf.DrawLine(New Pen(Color.Blue, r * 2), a, b)
            ElseIf m(2) > 0 Then
                For Each s As Single In {-m(2) / 2, m(2) / 2}
                    Dim c As PointF = offsetPt(pt, u, s, n, m(0))
                    grf.DrawEllipse(fabPen, c.X - r, c.Y - r, r * 2, r * 2)
                Next
            ElseIf m(1) > 0 Then
                Dim c As PointF = offsetPt(pt, u, 0, n, m(0))
                grf.DrawEllipse(fabPen, c.X - r, c.Y - r, r * 2, r * 2)
            End If
        End If
        Using dash As New Pen(Color.Gray, 1)
            dash.DashStyle = DashStyle.Dash
            Dim a As PointF = offsetPt(from, u, 0, n, 22), b As PointF = offsetPt(pt, u, 0, n, 22)
            grf.DrawLine(dash, a, b)
            Dim txt As String = Frac(offset)
            Dim sz As SizeF = grf.MeasureString(txt, edgeFont)
            Dim c As PointF = offsetPt(midPtF(a, b), u, 0, n, 4 + sz.Width / 2)
            grf.DrawString(txt, edgeFont, Brushes.Blue, c.X - sz.Width / 2, c.Y - sz.Height / 2)
        End Using
    End Sub
    Private Function midPtF(ByVal a As PointF, ByVal b As PointF) As PointF
        Return New PointF((a.X + b.X) / 2, (a.Y + b.Y) / 2)
    End Function

    ''' <summary>
    ''' A clamp on a plumb edge from pBtm to pTop (the drawn edge stands for edgeLength inches):
    ''' offset inches from the top end (fromTop) or the bottom end; leftEdge puts the glass to the
    ''' right of the edge.
    ''' </summary>
    Public Sub drawClampVertNew(ByVal grf As Graphics, ByVal edgeLength As Single, ByVal offset As Single, ByVal pBtm As Point, ByVal pTop As Point, ByVal leftEdge As Boolean, ByVal fromTop As Boolean, ByVal detail As String)
        If edgeLength <= 0 Then Exit Sub
        Dim from As PointF = If(fromTop, pTop, pBtm), toEnd As PointF = If(fromTop, pBtm, pTop)
        Dim pt As PointF = ptAlong(from, toEnd, offset / edgeLength)
        Dim u As PointF = unitVec(pBtm, pTop)
        Dim n As New PointF(-u.Y, u.X)
        If (n.X > 0) <> leftEdge Then n = New PointF(u.Y, -u.X)
        drawEdgeFab(grf, pt, u, n, toDetail(detail), from, offset)
    End Sub

    ''' <summary>
    ''' A clamp on a level edge from pLeft to pRight: offset inches from the left end (fromLeft) or
    ''' the right end; topEdge puts the glass below the edge.
    ''' </summary>
    Public Sub drawClampHorzNew(ByVal grf As Graphics, ByVal edgeLength As Single, ByVal offset As Single, ByVal pLeft As Point, ByVal pRight As Point, ByVal topEdge As Boolean, ByVal fromLeft As Boolean, ByVal detail As String)
        If edgeLength <= 0 Then Exit Sub
        Dim from As PointF = If(fromLeft, pLeft, pRight), toEnd As PointF = If(fromLeft, pRight, pLeft)
        Dim pt As PointF = ptAlong(from, toEnd, offset / edgeLength)
        Dim u As PointF = unitVec(pLeft, pRight)
        Dim n As New PointF(-u.Y, u.X)
        If (n.Y > 0) <> topEdge Then n = New PointF(u.Y, -u.X)
        drawEdgeFab(grf, pt, u, n, toDetail(detail), from, offset)
    End Sub

    ''' <summary>
    ''' A clamp on the clipped (diagonal) top left corner, offset inches from pFrom towards pTo
    ''' along a clip of clipLength inches.
    ''' </summary>
    Public Sub drawClampClippedNew_Left(ByVal grf As Graphics, ByVal clipLength As Single, ByVal offset As Single, ByVal pFrom As Point, ByVal pTo As Point, ByVal onClip As Boolean, ByVal fromTop As Boolean, ByVal detail As String)
        drawClampClipped(grf, clipLength, offset, pFrom, pTo, detail)
    End Sub
    ''' <summary>
    ''' As drawClampClippedNew_Left, on the clipped top right corner.
    ''' </summary>
    Public Sub drawClampClippedNew_Right(ByVal grf As Graphics, ByVal clipLength As Single, ByVal offset As Single, ByVal pFrom As Point, ByVal pTo As Point, ByVal onClip As Boolean, ByVal fromRight As Boolean, ByVal detail As String)
        drawClampClipped(grf, clipLength, offset, pFrom, pTo, detail)
    End Sub
    Private Sub drawClampClipped(ByVal grf As Graphics, ByVal clipLength As Single, ByVal offset As Single, ByVal pFrom As PointF, ByVal pTo As PointF, ByVal detail As String)
        If clipLength <= 0 Then Exit Sub
        Dim pt As PointF = ptAlong(pFrom, pTo, offset / clipLength)
        Dim u As PointF = unitVec(pFrom, pTo)
        drawEdgeFab(grf, pt, u, inwardVec(pt, u), toDetail(detail), pFrom, offset)
    End Sub

    ''' <summary>
    ''' The hinges of pnl (mHinges) on the edge pTop - pBtm: one measured from the top sits in the
    ''' upper half (pTop to pMid), one from the bottom in the lower half, placed by its offset over
    ''' PanelHeight.
    ''' </summary>
    Public Sub drawHinges(ByVal grf As Graphics, ByVal pnl As Object, ByVal pTop As Point, ByVal pMid As Point, ByVal pBtm As Point, ByVal glassRight As Boolean)
        Dim hinges() As HingeParam = pnl.mHinges
        Dim h As Single = pnl.PanelHeight
        If hinges Is Nothing Or h <= 0 Then Exit Sub
        Dim u As PointF = unitVec(pBtm, pTop)
        For Each hg As HingeParam In hinges
            Dim from As PointF
            If hg.mOffsetFrom = PanelEdges.TopEdge Then
                from = pTop
            ElseIf hg.mOffsetFrom = PanelEdges.BtmEdge Then
                from = pBtm
            Else
                Continue For
            End If
            Dim pt As PointF = ptAlong(from, pMid, 2 * hg.mHingeOffset / h)
            drawEdgeFab(grf, pt, u, inwardVec(pt, u), hg.mFabDetail, from, hg.mHingeOffset)
        Next
    End Sub

    ''' <summary>
    ''' A pivot (hinge of a pivot door or transom) on the level edge pRight - pLeft, drawn
    ''' edgeLength inches long: offset inches from the side edge the pivot is located on.
    ''' </summary>
    Public Sub drawPivots(ByVal grf As Graphics, ByVal edgeLength As Single, ByVal pivot As HingeParam, ByVal pRight As Point, ByVal pLeft As Point)
        If edgeLength <= 0 Then Exit Sub
        Dim from As PointF = If(pivot.mHingeLocation = PanelEdges.RightEdge, pRight, pLeft)
        Dim toEnd As PointF = If(pivot.mHingeLocation = PanelEdges.RightEdge, pLeft, pRight)
        Dim pt As PointF = ptAlong(from, toEnd, pivot.mHingeOffset / edgeLength)
        Dim u As PointF = unitVec(pLeft, pRight)
        drawEdgeFab(grf, pt, u, inwardVec(pt, u), pivot.mFabDetail, from, pivot.mHingeOffset)
    End Sub

    ''' <summary>
    ''' The pull holes of pnl (mHandles) by the edge that runs from the corner pCorner up through
    ''' pMid: the first hole mHandleFromEdge in from the edge and mHandleFromBtm up from the corner,
    ''' the second mHandleSpan above it, a towel bar hole mTbarSpan further in from that, joined
    ''' by the bar. The frame stands for PanelWidth by PanelHeight.
    ''' </summary>
    Public Sub drawHandleHoles(ByVal grf As Graphics, ByVal pnl As Object, ByVal pMid As Point, ByVal pCorner As Point, ByVal rightEdge As Boolean)
        Dim hd As HandleParam = pnl.mHandles
        Dim w As Single = pnl.PanelWidth, h As Single = pnl.PanelHeight
        If hd.mHandleFromEdge = 0 Or w <= 0 Or h <= 0 Then Exit Sub
        Dim u As PointF = unitVec(pCorner, pMid)
        Dim n As PointF = inwardVec(pCorner, u)
        Dim su As Single = IIf(Math.Abs(u.Y) >= Math.Abs(u.X), 450 / h, 200 / w)
        Dim sn As Single = IIf(Math.Abs(u.Y) >= Math.Abs(u.X), 200 / w, 450 / h)
        Dim r As Single = Math.Max(3, hd.mHoleSize * fabScale / 2)
        Dim holes As New List(Of PointF)
        holes.Add(offsetPt(pCorner, u, hd.mHandleFromBtm * su, n, hd.mHandleFromEdge * sn))
        If hd.mHandleSpan > 0 Then holes.Add(offsetPt(holes(0), u, hd.mHandleSpan * su, n, 0))
        If hd.mTbarSpan > 0 Then holes.Add(offsetPt(holes(holes.Count - 1), u, 0, n, hd.mTbarSpan * sn))
        If holes.Count > 1 Then
            Using bar As New Pen(Color.Silver, 3)
                grf.DrawLines(bar, holes.ToArray)
            End Using
        End If
        For Each c As PointF In holes
            grf.DrawEllipse(fabPen, c.X - r, c.Y - r, r * 2, r * 2)
        Next
        Dim txt As String = Frac(hd.mHandleFromEdge) & " x " & Frac(hd.mHandleFromBtm)
        If hd.mHandleSpan > 0 Then txt &= " / " & Frac(hd.mHandleSpan)
        Dim sz As SizeF = grf.MeasureString(txt, edgeFont)
        Dim t As PointF = offsetPt(holes(0), u, -10, n, 8 + sz.Width / 2)
        grf.DrawString(txt, edgeFont, Brushes.Blue, t.X - sz.Width / 2, t.Y - sz.Height / 2)
    End Sub

    ''' <summary>
    ''' The euro (header) holes of pnl (mEuroHoles) below the top edge pTopLeft - pTopRight: the
    ''' top pair mTopDist down, the bottom pair mBtmDist further down, each hole mLeftEdge or
    ''' mRightEdge in from its end. A pair with no hole size is not drilled.
    ''' </summary>
    Public Sub drawEuroHoles(ByVal grf As Graphics, ByVal pnl As Object, ByVal pTopLeft As Point, ByVal pTopRight As Point)
        Dim e As EuroParam = pnl.mEuroHoles
        Dim w As Single = pnl.PanelWidth, h As Single = pnl.PanelHeight
        If (e.mTopHole = 0 And e.mBtmHole = 0) Or w <= 0 Or h <= 0 Then Exit Sub
        Dim sx As Single = 200 / w, sy As Single = 450 / h
        Dim rows As New List(Of Single()) ' {distance down, hole size}
        If e.mTopHole > 0 Then rows.Add({e.mTopDist, e.mTopHole})
        If e.mBtmHole > 0 Then rows.Add({e.mTopDist + e.mBtmDist, e.mBtmHole})
        For Each row As Single() In rows
            Dim r As Single = Math.Max(2.5F, row(1) * fabScale / 2)
            Dim pts As New List(Of PointF)
            If e.mLeftEdge > 0 Or e.mBtmHole = row(1) Then pts.Add(New PointF(pTopLeft.X + e.mLeftEdge * sx, pTopLeft.Y + row(0) * sy))
            If e.mRightEdge > 0 Or e.mBtmHole = row(1) Then pts.Add(New PointF(pTopRight.X - e.mRightEdge * sx, pTopRight.Y + row(0) * sy))
            For Each c As PointF In pts
                grf.DrawEllipse(fabPen, c.X - r, c.Y - r, r * 2, r * 2)
            Next
            If pts.Count > 0 Then grf.DrawString(Frac(row(0)), edgeFont, Brushes.Blue, pts(0).X + r + 2, pts(0).Y - 6)
        Next
    End Sub
#End Region

#Region "Cutout pictures"
    ''' <summary>
    ''' Picture of one cutout from its measures "hole depth, hole diameter, hole span, cutout depth,
    ''' cutout span" (inches; a cutout span of -1 is a slot hole span long): the glass edge at the
    ''' top, the notch and holes below it, each measure written beside it. A non standard cutout
    ''' gets a red heading.
    ''' </summary>
    Public Function FabCutout(ByVal measures As String, ByVal standard As Boolean) As Image
        Const s As Single = 30, x0 As Single = 120, y0 As Single = 40
        Dim bmp As New Bitmap(240, 190)
        Dim v() As String = Split(measures, ",")
        Dim m(4) As Single
        For i As Integer = 0 To Math.Min(4, UBound(v))
            m(i) = CSng(Val(Trim(v(i))))
        Next
        Using grf As Graphics = Graphics.FromImage(bmp)
            grf.SmoothingMode = SmoothingMode.AntiAlias
            grf.Clear(Color.White)
            grf.DrawString(IIf(standard, "Standard", "NON STANDARD"), boldFont, IIf(standard, Brushes.Black, red), 4, 2)
            grf.FillRectangle(Brushes.LightCyan, 10, y0, 220, 140)
            Dim edge As New List(Of PointF)
            edge.Add(New PointF(10, y0))
            If m(4) > 0 And m(3) > 0 Then
                Dim cs As Single = m(4) * s / 2, cd As Single = m(3) * s
                edge.AddRange({New PointF(x0 - cs, y0), New PointF(x0 - cs, y0 + cd), New PointF(x0 + cs, y0 + cd), New PointF(x0 + cs, y0)})
                grf.FillRectangle(Brushes.White, x0 - cs, y0, cs * 2, cd)
                grf.DrawString(Frac(m(4)), edgeFont, Brushes.Black, x0 - 10, y0 - 14)
                DrawTextLeft(grf, New Point(x0 + cs + 3, y0 + cd / 2 - 6), Frac(m(3)), False, edgeFont)
            ElseIf m(4) > 0 Then
                ' a notch with no depth of its own is a U around the hole, as wide as its span
                Dim cs As Single = m(4) * s / 2
                grf.FillPie(Brushes.White, x0 - cs, y0 - cs, cs * 2, cs * 2, 0, 180)
                grf.DrawArc(Pens.Black, x0 - cs, y0 - cs, cs * 2, cs * 2, 0, 180)
                grf.DrawString(Frac(m(4)), edgeFont, Brushes.Black, x0 - 10, y0 - 14)
            End If
            edge.Add(New PointF(230, y0))
            grf.DrawLines(Pens.Black, edge.ToArray)
            Dim r As Single = m(1) * s / 2
            If r > 0 Then
                Dim centres As New List(Of PointF)
                If m(4) < 0 Then
                    Using slot As New Pen(Color.Blue, r * 2)
                        slot.StartCap = LineCap.Round : slot.EndCap = LineCap.Round
                        grf.DrawLine(slot, x0, y0 + m(0) * s, x0, y0 + (m(0) + m(2)) * s)
                    End Using
                    DrawTextLeft(grf, New Point(x0 + r + 4, y0 + (m(0) + m(2) / 2) * s - 6), "slot " & Frac(m(2)), False, edgeFont)
                ElseIf m(2) > 0 Then
                    centres.Add(New PointF(x0 - m(2) * s / 2, y0 + m(0) * s))
                    centres.Add(New PointF(x0 + m(2) * s / 2, y0 + m(0) * s))
                    grf.DrawString(Frac(m(2)), edgeFont, Brushes.Black, x0 - 10, y0 + m(0) * s + r + 2)
                Else
                    centres.Add(New PointF(x0, y0 + m(0) * s))
                End If
                For Each c As PointF In centres
                    grf.FillEllipse(Brushes.White, c.X - r, c.Y - r, r * 2, r * 2)
                    grf.DrawEllipse(Pens.Blue, c.X - r, c.Y - r, r * 2, r * 2)
                Next
                DrawTextLeft(grf, New Point(14, 164), "hole " & Frac(m(0)) & " in, dia " & Frac(m(1)), False, edgeFont)
            End If
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' The pictures of the different cutouts of a lite side by side, each with its detail name
    ''' under it in a 166 x 232 window, the strip that the glass sheet cuts them by; a lite without
    ''' cutouts gives a 1 x 1 white picture.
    ''' </summary>
    Public Function CutoutDetailImagesHorizontal(ByVal cutouts() As Fabrication) As Image
        Dim details As New List(Of cutoutDetails)
        If cutouts IsNot Nothing Then
            For Each c As Fabrication In cutouts
                If c IsNot Nothing AndAlso c.Detail <> cutoutDetails.none AndAlso Not details.Contains(c.Detail) Then details.Add(c.Detail)
            Next
        End If
        If details.Count = 0 Then
            Dim empty As New Bitmap(1, 1)
            empty.SetPixel(0, 0, Color.White)
            Return empty
        End If
        Dim bmp As New Bitmap(166 * details.Count, 232)
        Using grf As Graphics = Graphics.FromImage(bmp)
            grf.Clear(Color.White)
            For i As Integer = 0 To details.Count - 1
                Dim vals As String = getCutoutDetails(details(i))
                Using img As Image = FabCutout(vals, isStandardCutoutDetail(details(i), vals))
                    grf.DrawImage(img, i * 166, 40, 166, 131)
                End Using
                DrawTextCentered(grf, i * 166 + 83, 190, details(i).ToString, False, edgeFont, Brushes.Black)
            Next
        End Using
        Return bmp
    End Function
#End Region
End Module
