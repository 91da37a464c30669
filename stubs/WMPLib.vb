' Stand-in for the WMPLib interop types of the Windows Media Player ActiveX control, which is
' not available here: only the play state values and the interfaces that the program uses.

Namespace WMPLib

    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
    End Enum

    ''' <summary>Transport controls of the player (AxWindowsMediaPlayer.Ctlcontrols).</summary>
    Public Interface IWMPControls3
        ''' <summary>Position in the media, in seconds.</summary>
        Property currentPosition As Double
        Sub play()
        Sub pause()
        ''' <summary>True when a media is loaded (the item name is not looked at).</summary>
        Function isAvailable(item As String) As Boolean
    End Interface

    ''' <summary>The loaded media (AxWindowsMediaPlayer.currentMedia).</summary>
    Public Interface IWMPMedia
        ''' <summary>Length in seconds; 0 when unknown.</summary>
        ReadOnly Property duration As Double
    End Interface

    ''' <summary>Player settings (AxWindowsMediaPlayer.settings).</summary>
    Public Interface IWMPSettings
        ''' <summary>Playback speed; 1.0 is normal.</summary>
        Property rate As Double
    End Interface

End Namespace
