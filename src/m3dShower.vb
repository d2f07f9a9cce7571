Imports System.Drawing.Drawing2D

''' <summary>
''' Draws the 3-D preview of a shower (the panes, hardware blocks, handles and rollers that
''' m3dPanel builds) through m3dPanel.Camera onto its bitmap and its picture box.
''' </summary>
Public Module m3dShower

    Private Structure tFace
        Public Pts() As PointF
        Public Depth As Single
        Public Fill As Color
        Public Outline As Color
        Public Closed As Boolean
    End Structure

    ''' <summary>
    ''' Renders ishower as seen from the camera: the camera is at X, Y (pan) and Z (distance), the
    ''' scene is turned by rx, ry and rz (radians) and FOV sets the perspective. Faces are painted
    ''' back to front. Nothing happens until the camera has a bitmap.
    ''' </summary>
    Public Sub Draw(ByVal ishower As m3dPanel.tShower)
        Dim cam As m3dPanel.tCamera = m3dPanel.Camera
        If cam Is Nothing OrElse cam.GBuf Is Nothing OrElse ishower Is Nothing Then Exit Sub

        Dim faces As New List(Of tFace)
        Dim glass As Color = glassColor(ishower.Glass)
        Dim metal As Color = hardwareColor(ishower.Color)

        If ishower.pDims IsNot Nothing Then
            For Each p As m3dPanel.PanelDims In ishower.pDims
                If p IsNot Nothing Then addFace(faces, cam, p.pane, Color.FromArgb(90, glass), Color.FromArgb(160, Color.DimGray), True)
            Next
        End If
        For Each b As m3dPanel.array3D In ishower.block
            addFace(faces, cam, b, metal, Color.Black, True)
        Next
        For Each h As m3dPanel.array3D In ishower.handle
            addFace(faces, cam, h, Color.Empty, metal, False)
        Next
        For Each r As m3dPanel.array3D In ishower.roller
            addFace(faces, cam, r, Color.Empty, metal, False)
        Next
        faces.Sort(Function(a, b) b.Depth.CompareTo(a.Depth))

        With cam.GBuf
            .SmoothingMode = SmoothingMode.AntiAlias
            .Clear(Color.White)
            For Each f As tFace In faces
                If f.Closed Then
                    If f.Pts.Length >= 3 Then
                        Using br As New SolidBrush(f.Fill)
                            .FillPolygon(br, f.Pts)
                        End Using
                    End If
                    Using pn As New Pen(f.Outline, 1)
                        .DrawPolygon(pn, f.Pts)
                    End Using
                Else
                    Using pn As New Pen(f.Outline, 3)
                        .DrawLines(pn, f.Pts)
                    End Using
                End If
            Next
        End With
        If cam.Hdl IsNot Nothing Then cam.Hdl.DrawImageUnscaled(cam.Bmp, 0, 0)
    End Sub

    ''' <summary>
    ''' Projects the points of one shape; a shape with fewer than two points, or with a point
    ''' behind the camera, is left out.
    ''' </summary>
    Private Sub addFace(faces As List(Of tFace), cam As m3dPanel.tCamera, shape As m3dPanel.array3D, fill As Color, outline As Color, closed As Boolean)
        If shape.X Is Nothing OrElse shape.Y Is Nothing OrElse shape.Z Is Nothing Then Exit Sub
        Dim n As Integer = Math.Min(shape.X.Length, Math.Min(shape.Y.Length, shape.Z.Length))
        If n < 2 Then Exit Sub
        Dim f As New tFace
        ReDim f.Pts(n - 1)
        Dim depth As Single = 0
        For i As Integer = 0 To n - 1
            Dim z As Single
            If Not projectPoint(cam, shape.X(i), shape.Y(i), shape.Z(i), f.Pts(i), z) Then Exit Sub
            depth += z
        Next
        f.Depth = depth / n
        f.Fill = fill
        f.Outline = outline
        f.Closed = closed
        faces.Add(f)
    End Sub

    ''' <summary>
    ''' One model point to the screen: turn it about X (rx), Y (ry) and Z (rz), move it by the
    ''' camera distance and divide by its depth. The picture's centre is the model origin, moved
    ''' by the camera pan (X to the right, Y down).
    ''' </summary>
    Private Function projectPoint(cam As m3dPanel.tCamera, x As Single, y As Single, z As Single, ByRef pt As PointF, ByRef depth As Single) As Boolean
        Dim c As Double, s As Double, t As Double
        ' about Y
        c = Math.Cos(cam.ry) : s = Math.Sin(cam.ry)
        t = x * c + z * s : z = CSng(-x * s + z * c) : x = CSng(t)
        ' about X
        c = Math.Cos(cam.rx) : s = Math.Sin(cam.rx)
        t = y * c - z * s : z = CSng(y * s + z * c) : y = CSng(t)
        ' about Z
        c = Math.Cos(cam.rz) : s = Math.Sin(cam.rz)
        t = x * c - y * s : y = CSng(x * s + y * c) : x = CSng(t)

        depth = cam.Z + z
        If depth < 1 Then Return False
        Dim k As Single = CSng(IIf(cam.FOV > 0, cam.FOV, 500)) / depth
        pt = New PointF(cam.cWidth / 2.0F + (x + cam.X) * k, cam.cHeight / 2.0F - y * k + cam.Y * k)
        Return True
    End Function

    Private Function glassColor(ByVal g As m3dPanel.pGlColor) As Color
        Select Case g
            Case m3dPanel.pGlColor.Bronze : Return Color.FromArgb(150, 110, 70)
            Case m3dPanel.pGlColor.Grey : Return Color.FromArgb(110, 110, 120)
            Case m3dPanel.pGlColor.Rain, m3dPanel.pGlColor.Satin, m3dPanel.pGlColor.SatinLowE, m3dPanel.pGlColor.GlueChip,
                 m3dPanel.pGlColor.Droplets, m3dPanel.pGlColor.Obscure, m3dPanel.pGlColor.Pattern62
                Return Color.FromArgb(215, 225, 230)
            Case Else : Return Color.FromArgb(170, 215, 230)
        End Select
    End Function

    Private Function hardwareColor(ByVal c As m3dPanel.pHdColor) As Color
        Select Case c
            Case m3dPanel.pHdColor.PN : Return Color.FromArgb(200, 200, 190)
            Case m3dPanel.pHdColor.BN : Return Color.FromArgb(160, 150, 135)
            Case m3dPanel.pHdColor.ORB : Return Color.FromArgb(70, 50, 40)
            Case m3dPanel.pHdColor.MB, m3dPanel.pHdColor.PCMB : Return Color.FromArgb(30, 30, 30)
            Case m3dPanel.pHdColor.BB, m3dPanel.pHdColor.PCBB : Return Color.FromArgb(190, 160, 80)
            Case m3dPanel.pHdColor.SB, m3dPanel.pHdColor.PCSB : Return Color.FromArgb(185, 165, 110)
            Case m3dPanel.pHdColor.PS : Return Color.FromArgb(210, 210, 215)
            Case m3dPanel.pHdColor.PCWH : Return Color.FromArgb(240, 240, 240)
            Case Else : Return Color.FromArgb(150, 150, 155)
        End Select
    End Function
End Module
