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
End Module
