' Stand-in for the CoreAudioApi wrapper of Windows' audio endpoints. There is no audio device here:
' the default render endpoint meters what the media player stand-in (AxWMPLib) renders at its
' position, master and per channel.
Imports AxWMPLib

Namespace Global.CoreAudioApi

    Public Enum DataFlow
        Render
        Capture
        All
    End Enum

    Public Enum Role
        Console
        Multimedia
        Communications
    End Enum

    Public Class MMDeviceEnumerator
        Public Shared Function GetDefaultAudioEndpoint(dataFlow As DataFlow, role As Role) As MMDevice
            Return New MMDevice()
        End Function
    End Class

    Public Class MMDevice
        Public ReadOnly Property AudioMeterInformation As New AudioMeterInformation()
    End Class

    Public Class AudioMeterInformation
        Public ReadOnly Property MasterPeakValue As Single
            Get
                Return Levels()(0)
            End Get
        End Property

        ''' <summary>Left peak, then right.</summary>
        Public Function GetChannelsPeakValue() As Single()
            Dim l As Single() = Levels()
            Return {l(1), l(2)}
        End Function

        Private Shared Function Levels() As Single()
            Dim player As AxWindowsMediaPlayer = AxWindowsMediaPlayer.Rendering
            If player Is Nothing Then Return {0, 0, 0}
            Return player.PeakLevels()
        End Function
    End Class

End Namespace
