' Stand-in for the Windows Media Player ActiveX control (AxWMPLib.AxWindowsMediaPlayer), which
' can't run here. It keeps the URL it is given and plays nothing: it reports the stopped state
' (no media) and draws the URL it holds. Only the members that QE Creator uses.
Imports System.ComponentModel

Namespace AxWMPLib

    Public Class _WMPOCXEvents_PlayStateChangeEvent
        Public newState As Integer
        Public Sub New(newState As Integer)
            Me.newState = newState
        End Sub
    End Class

    Public Class _WMPOCXEvents_OpenStateChangeEvent
        Public newState As Integer
        Public Sub New(newState As Integer)
            Me.newState = newState
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_PlayStateChangeEventHandler(sender As Object, e As _WMPOCXEvents_PlayStateChangeEvent)
    Public Delegate Sub _WMPOCXEvents_OpenStateChangeEventHandler(sender As Object, e As _WMPOCXEvents_OpenStateChangeEvent)

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        Private mURL As String = ""
        Private mPlayState As WMPLib.WMPPlayState = WMPLib.WMPPlayState.wmppsUndefined
        Private mOpenState As WMPLib.WMPOpenState = WMPLib.WMPOpenState.wmposUndefined
        Private ReadOnly mControls As New PlayerControls(Me)

        Public Event PlayStateChange As _WMPOCXEvents_PlayStateChangeEventHandler
        Public Event OpenStateChange As _WMPOCXEvents_OpenStateChangeEventHandler

        Public Sub New()
            BackColor = Color.Black
            ForeColor = Color.Gainsboro
        End Sub

        ''' <summary>The control's saved state; Nothing is accepted and nothing is kept from it.</summary>
        <Browsable(False)> Public Property OcxState As AxHost.State

        ''' <summary>
        ''' The media to play. Opening it can't succeed here, so a URL reports the unknown-URL open
        ''' state and the player stays stopped; an empty URL clears both states.
        ''' </summary>
        Public Property URL As String
            Get
                Return mURL
            End Get
            Set(v As String)
                mURL = If(v, "")
                Invalidate()
                If mURL = "" Then
                    SetOpenState(WMPLib.WMPOpenState.wmposUndefined)
                    SetPlayState(WMPLib.WMPPlayState.wmppsUndefined)
                Else
                    SetOpenState(WMPLib.WMPOpenState.wmposOpeningUnknownURL)
                    SetPlayState(WMPLib.WMPPlayState.wmppsStopped)
                End If
            End Set
        End Property

        <Browsable(False)> Public ReadOnly Property playState As WMPLib.WMPPlayState
            Get
                Return mPlayState
            End Get
        End Property

        <Browsable(False)> Public ReadOnly Property openState As WMPLib.WMPOpenState
            Get
                Return mOpenState
            End Get
        End Property

        <Browsable(False)> Public ReadOnly Property Ctlcontrols As PlayerControls
            Get
                Return mControls
            End Get
        End Property

        ''' <summary>No media is ever open.</summary>
        <Browsable(False)> Public ReadOnly Property currentMedia As Media
            Get
                Return Nothing
            End Get
        End Property

        Friend Sub SetPlayState(s As WMPLib.WMPPlayState)
            mPlayState = s
            RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent(s))
        End Sub

        Private Sub SetOpenState(s As WMPLib.WMPOpenState)
            If s = mOpenState Then Return
            mOpenState = s
            RaiseEvent OpenStateChange(Me, New _WMPOCXEvents_OpenStateChangeEvent(s))
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim t As String = If(mURL = "", "No media", "Stopped: " & mURL)
            TextRenderer.DrawText(e.Graphics, t, Font, ClientRectangle, ForeColor,
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>The transport controls; play and pause leave the player stopped.</summary>
        Public Class PlayerControls
            Private ReadOnly mPlayer As AxWindowsMediaPlayer

            Friend Sub New(player As AxWindowsMediaPlayer)
                mPlayer = player
            End Sub

            Public Sub play()
                If mPlayer.URL <> "" Then mPlayer.SetPlayState(WMPLib.WMPPlayState.wmppsStopped)
            End Sub

            Public Sub pause()
                If mPlayer.URL <> "" Then mPlayer.SetPlayState(WMPLib.WMPPlayState.wmppsStopped)
            End Sub

            Public Property currentPosition As Double
        End Class

        ''' <summary>An open media item; never given out, since nothing opens.</summary>
        Public Class Media
            Public ReadOnly Property duration As Double
                Get
                    Return 0
                End Get
            End Property
        End Class

    End Class

End Namespace
