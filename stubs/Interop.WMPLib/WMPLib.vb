' Stand-in for the Windows Media Player type library (Interop.WMPLib): the play states and the
' interfaces of the player's controls, settings and media that the program calls.
Namespace Global.WMPLib

    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
        wmppsScanForward = 4
        wmppsScanReverse = 5
        wmppsBuffering = 6
        wmppsWaiting = 7
        wmppsMediaEnded = 8
        wmppsTransitioning = 9
        wmppsReady = 10
        wmppsReconnecting = 11
    End Enum

    Public Interface IWMPControls
        Property currentPosition As Double
        Sub play()
        Sub pause()
        Sub [stop]()
    End Interface

    Public Interface IWMPSettings
        Property volume As Integer
        Property balance As Integer
        Property mute As Boolean
    End Interface

    Public Interface IWMPMedia
        ReadOnly Property duration As Double
    End Interface

End Namespace
