' Stand-in for the SpeedGauge control library (SpeedGauge.GaugeControls.Gauge), which no package
' serves. Only the members that QE Creator uses: a round dial from MinValue to MaxValue with
' NoOfDivisions calibration marks, a threshold band of ThresholdPercent around RecommendedValue,
' a needle at Value, the DialText and the value as text.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace SpeedGauge.GaugeControls

    Public Class Gauge
        Inherits Control

        Private mValue As Single
        Private mMinValue As Single
        Private mMaxValue As Single = 100
        Private mRecommendedValue As Single
        Private mThresholdPercent As Single
        Private mGloss As Single
        Private mNoOfDivisions As Integer = 10
        Private mDialText As String = ""
        Private mDialColor As Color = Color.Lavender
        Private mCalibrationColor As Color = Color.Black
        Private mThresholdColor As Color = Color.Red

        ' The dial sweeps 270 degrees clockwise, starting at the lower left.
        Private Const StartAngle As Single = 135
        Private Const SweepAngle As Single = 270

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            Size = New Size(150, 150)
        End Sub

        <DefaultValue(0.0F)> Public Property Value As Single
            Get
                Return mValue
            End Get
            Set(v As Single)
                mValue = v : Invalidate()
            End Set
        End Property

        Public Property MinValue As Single
            Get
                Return mMinValue
            End Get
            Set(v As Single)
                mMinValue = v : Invalidate()
            End Set
        End Property

        Public Property MaxValue As Single
            Get
                Return mMaxValue
            End Get
            Set(v As Single)
                mMaxValue = v : Invalidate()
            End Set
        End Property

        Public Property RecommendedValue As Single
            Get
                Return mRecommendedValue
            End Get
            Set(v As Single)
                mRecommendedValue = v : Invalidate()
            End Set
        End Property

        Public Property ThresholdPercent As Single
            Get
                Return mThresholdPercent
            End Get
            Set(v As Single)
                mThresholdPercent = v : Invalidate()
            End Set
        End Property

        ''' <summary>Strength of the highlight on the dial, 0 to 100.</summary>
        Public Property Gloss As Single
            Get
                Return mGloss
            End Get
            Set(v As Single)
                mGloss = Math.Max(0, Math.Min(100, v)) : Invalidate()
            End Set
        End Property

        Public Property NoOfDivisions As Integer
            Get
                Return mNoOfDivisions
            End Get
            Set(v As Integer)
                mNoOfDivisions = Math.Max(1, v) : Invalidate()
            End Set
        End Property

        Public Property DialText As String
            Get
                Return mDialText
            End Get
            Set(v As String)
                mDialText = If(v, "") : Invalidate()
            End Set
        End Property

        Public Property DialColor As Color
            Get
                Return mDialColor
            End Get
            Set(v As Color)
                mDialColor = v : Invalidate()
            End Set
        End Property

        Public Property CalibrationColor As Color
            Get
                Return mCalibrationColor
            End Get
            Set(v As Color)
                mCalibrationColor = v : Invalidate()
            End Set
        End Property

        Public Property ThresholdColor As Color
            Get
                Return mThresholdColor
            End Get
            Set(v As Color)
                mThresholdColor = v : Invalidate()
            End Set
        End Property

        ''' <summary>Angle in degrees for a value, clamped to the dial.</summary>
        Private Function AngleOf(v As Single) As Single
            Dim span As Single = mMaxValue - mMinValue
            If span <= 0 Then Return StartAngle
            Dim f As Single = Math.Max(0, Math.Min(1, (v - mMinValue) / span))
            Return StartAngle + f * SweepAngle
        End Function

        Private Shared Function PointAt(c As PointF, r As Single, angle As Single) As PointF
            Dim a As Double = angle * Math.PI / 180
            Return New PointF(CSng(c.X + r * Math.Cos(a)), CSng(c.Y + r * Math.Sin(a)))
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim d As Single = Math.Min(ClientSize.Width, ClientSize.Height) - 4
            If d < 20 Then Return
            Dim dial As New RectangleF((ClientSize.Width - d) / 2, (ClientSize.Height - d) / 2, d, d)
            Dim c As New PointF(dial.X + d / 2, dial.Y + d / 2)
            Dim r As Single = d / 2

            Using b As New SolidBrush(mDialColor), p As New Pen(Color.DimGray, 2)
                g.FillEllipse(b, dial)
                g.DrawEllipse(p, dial)
            End Using
            If mGloss > 0 Then
                Dim top As New RectangleF(dial.X + d * 0.15F, dial.Y + d * 0.05F, d * 0.7F, d * 0.45F)
                Using b As New SolidBrush(Color.FromArgb(CInt(mGloss * 1.2), Color.White))
                    g.FillEllipse(b, top)
                End Using
            End If

            ' Threshold band: ThresholdPercent of the range, centred on RecommendedValue.
            If mThresholdPercent > 0 Then
                Dim half As Single = (mMaxValue - mMinValue) * mThresholdPercent / 200
                Dim a1 As Single = AngleOf(mRecommendedValue - half)
                Dim a2 As Single = AngleOf(mRecommendedValue + half)
                Dim band As Single = r * 0.12F
                Dim arc As New RectangleF(c.X - r * 0.8F, c.Y - r * 0.8F, r * 1.6F, r * 1.6F)
                If a2 > a1 Then
                    Using p As New Pen(mThresholdColor, band)
                        g.DrawArc(p, arc, a1, a2 - a1)
                    End Using
                End If
            End If

            ' Calibration marks and their values.
            Using p As New Pen(mCalibrationColor, 2), b As New SolidBrush(mCalibrationColor), f As New Font(Font.FontFamily, Math.Max(6, d / 22))
                Dim sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                For i As Integer = 0 To mNoOfDivisions
                    Dim v As Single = mMinValue + (mMaxValue - mMinValue) * i / mNoOfDivisions
                    Dim a As Single = AngleOf(v)
                    g.DrawLine(p, PointAt(c, r * 0.9F, a), PointAt(c, r * 0.72F, a))
                    g.DrawString(v.ToString("0"), f, b, PointAt(c, r * 0.58F, a), sf)
                Next
            End Using

            ' Needle, dial text and the value.
            Using p As New Pen(Color.Firebrick, Math.Max(2, d / 60)), b As New SolidBrush(Color.DimGray)
                p.EndCap = LineCap.Triangle
                g.DrawLine(p, c, PointAt(c, r * 0.75F, AngleOf(mValue)))
                g.FillEllipse(b, c.X - d / 20, c.Y - d / 20, d / 10, d / 10)
            End Using
            Using b As New SolidBrush(ForeColor), f As New Font(Font.FontFamily, Math.Max(7, d / 16), FontStyle.Bold)
                Dim sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                g.DrawString(mDialText, f, b, New PointF(c.X, c.Y + r * 0.3F), sf)
                g.DrawString(mValue.ToString("0.##"), f, b, New PointF(c.X, c.Y + r * 0.6F), sf)
            End Using
        End Sub

    End Class

End Namespace
