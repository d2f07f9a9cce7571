' Stand-in for the Windows Media Player type library (WMPLib), which is COM and not served here.
' Only the play and open states that QE Creator and the AxWMPLib stand-in use, with the library's
' numbers.
Namespace WMPLib

    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPlaying = 3
        wmppsMediaEnded = 8
        wmppsTransitioning = 9
    End Enum

    Public Enum WMPOpenState
        wmposUndefined = 0
        wmposOpeningUnknownURL = 21
    End Enum

End Namespace
