' Stand-in for the Windows Media Player ActiveX control (AxInterop.WMPLib). Windows Media Player
' is a renderer, so this control makes no sound. It reads the length of the file (WAV from its
' header, MP3 from its frames) and the WAV samples, runs the position in real time, keeps volume,
' balance and mute, and raises PlayStateChange on each real change of state (at the end of the
' media: MediaEnded, then Stopped). The audio device stand-in (CoreAudioApi) measures the samples
' of the player that renders now.
Imports System.IO
Imports System.Windows.Forms
Imports WMPLib

Namespace Global.AxWMPLib

    Public Class _WMPOCXEvents_PlayStateChangeEvent
        Public newState As Integer
        Public Sub New(newState As Integer)
            Me.newState = newState
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_PlayStateChangeEventHandler(sender As Object, e As _WMPOCXEvents_PlayStateChangeEvent)

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize, IWMPControls, IWMPSettings, IWMPMedia

        Public Event PlayStateChange As _WMPOCXEvents_PlayStateChangeEventHandler

        ''' <summary>The player that is playing now, measured by the audio device stand-in.</summary>
        Public Shared Property Rendering As AxWindowsMediaPlayer

        Private _url As String = ""
        Private _state As WMPPlayState = WMPPlayState.wmppsUndefined
        Private _duration As Double
        Private _startPosition As Double
        Private ReadOnly _clock As New Diagnostics.Stopwatch()
        Private WithEvents _ticker As New Timer() With {.Interval = 40}
        Private _pcm As Byte()
        Private _dataStart, _dataLength, _channels, _bytesPerSample, _blockAlign, _rate As Integer
        Private _volume As Integer = 50, _balance As Integer, _mute As Boolean

        Public Property uiMode As String = "full"
        Public Property OcxState As AxHost.State

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public ReadOnly Property Ctlcontrols As IWMPControls
            Get
                Return Me
            End Get
        End Property
        Public ReadOnly Property settings As IWMPSettings
            Get
                Return Me
            End Get
        End Property
        Public ReadOnly Property currentMedia As IWMPMedia
            Get
                ' The stub returns the control itself even when no media is loaded, unlike Windows
                ' Media Player, where currentMedia is Nothing until media has been opened.
                Return Me
            End Get
        End Property
        Public ReadOnly Property playState As WMPPlayState
            Get
                Return _state
            End Get
        End Property

        ''' <summary>Setting a file opens it and starts playback; an empty one closes the player.</summary>
        Public Property URL As String
            Get
                Return _url
            End Get
            Set(value As String)
                close()
                _url = If(value, "")
                If _url = "" Then Exit Property
                ' A missing or unreadable file throws here from File.ReadAllBytes, whereas Windows
                ' Media Player does not throw when URL is set and reports the failure through its
                ' media error handling instead.
                Load(_url)
                ' Playback starts here every time and the state goes straight to Playing, while
                ' Windows Media Player starts only when settings.autoStart is true and passes
                ' through Transitioning first, a state this stub never raises.
                PlayNow()
            End Set
        End Property

        Public Sub close()
            _ticker.Stop()
            _clock.Reset()
            _startPosition = 0
            _pcm = Nothing
            _duration = 0
            If Rendering Is Me Then Rendering = Nothing
            SetState(WMPPlayState.wmppsUndefined)
        End Sub

        Private Sub Load(path As String)
            Dim bytes As Byte() = File.ReadAllBytes(path)
            If bytes.Length > 12 AndAlso System.Text.Encoding.ASCII.GetString(bytes, 0, 4) = "RIFF" Then
                ReadWave(bytes)
            Else
                _duration = Mp3Duration(bytes)
            End If
        End Sub

        Private Sub ReadWave(b As Byte())
            Dim p As Integer = 12
            While p + 8 <= b.Length
                Dim id As String = System.Text.Encoding.ASCII.GetString(b, p, 4)
                Dim size As Integer = BitConverter.ToInt32(b, p + 4)
                If id = "fmt " Then
                    _channels = BitConverter.ToInt16(b, p + 10)
                    _rate = BitConverter.ToInt32(b, p + 12)
                    _blockAlign = BitConverter.ToInt16(b, p + 20)
                    _bytesPerSample = BitConverter.ToInt16(b, p + 22) \ 8
                ElseIf id = "data" Then
                    _dataStart = p + 8
                    _dataLength = Math.Min(size, b.Length - _dataStart)
                    _pcm = b
                    Exit While
                End If
                p += 8 + size + (size And 1)
            End While
            If _pcm IsNot Nothing AndAlso _rate > 0 AndAlso _blockAlign > 0 Then _duration = (_dataLength \ _blockAlign) / _rate
        End Sub

        ''' <summary>Adds up the lengths of the MPEG audio frames, after an ID3v2 tag if there is one.</summary>
        Private Shared Function Mp3Duration(b As Byte()) As Double
            Dim bitrates1 As Integer() = {0, 32, 40, 48, 56, 64, 80, 96, 112, 128, 160, 192, 224, 256, 320}
            Dim bitrates2 As Integer() = {0, 8, 16, 24, 32, 40, 48, 56, 64, 80, 96, 112, 128, 144, 160}
            Dim rates As Integer() = {44100, 48000, 32000}
            Dim p As Integer = 0, seconds As Double = 0
            If b.Length > 10 AndAlso b(0) = AscW("I"c) AndAlso b(1) = AscW("D"c) AndAlso b(2) = AscW("3"c) Then
                p = 10 + ((b(6) And &H7F) << 21 Or (b(7) And &H7F) << 14 Or (b(8) And &H7F) << 7 Or (b(9) And &H7F))
            End If
            While p + 4 <= b.Length
                If b(p) = &HFF AndAlso (b(p + 1) And &HE0) = &HE0 Then
                    Dim version As Integer = (b(p + 1) >> 3) And 3        ' 3 = MPEG1, 2 = MPEG2, 0 = MPEG2.5
                    Dim bitIndex As Integer = b(p + 2) >> 4, rateIndex As Integer = (b(p + 2) >> 2) And 3
                    If version <> 1 AndAlso bitIndex > 0 AndAlso bitIndex < 15 AndAlso rateIndex < 3 Then
                        Dim rate As Integer = rates(rateIndex) >> If(version = 3, 0, If(version = 2, 1, 2))
                        Dim kbps As Integer = If(version = 3, bitrates1(bitIndex), bitrates2(bitIndex))
                        Dim samples As Integer = If(version = 3, 1152, 576)
                        Dim length As Integer = (samples \ 8) * kbps * 1000 \ rate + ((b(p + 2) >> 1) And 1)
                        seconds += samples / rate
                        p += Math.Max(length, 1)
                        Continue While
                    End If
                End If
                p += 1
            End While
            Return seconds
        End Function

        Private Sub SetState(state As WMPPlayState)
            If state = _state Then Exit Sub
            _state = state
            RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent(state))
        End Sub

        Private Sub PlayNow()
            If _url = "" Then Exit Sub
            If _startPosition >= _duration Then _startPosition = 0
            Rendering = Me
            _clock.Restart()
            _ticker.Start()
            SetState(WMPPlayState.wmppsPlaying)
        End Sub

        Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles _ticker.Tick
            If _state = WMPPlayState.wmppsPlaying AndAlso Position() >= _duration Then
                _ticker.Stop()
                _clock.Reset()
                _startPosition = 0
                SetState(WMPPlayState.wmppsMediaEnded)
                ' As Windows Media Player does, the player stops after the media has ended.
                If _state = WMPPlayState.wmppsMediaEnded Then SetState(WMPPlayState.wmppsStopped)
            End If
        End Sub

        Private Function Position() As Double
            Return Math.Min(_startPosition + _clock.Elapsed.TotalSeconds, _duration)
        End Function

        ''' <summary>The peaks of the samples being rendered now, after volume, balance and mute:
        ''' master, left, right, each 0 to 1.</summary>
        Public Function PeakLevels() As Single()
            Dim left As Single = 0, right As Single = 0
            If _state = WMPPlayState.wmppsPlaying AndAlso _pcm IsNot Nothing AndAlso Not _mute Then
                Dim first As Integer = CInt(Position() * _rate)
                Dim frames As Integer = _dataLength \ _blockAlign
                For f As Integer = Math.Max(0, first - _rate \ 20) To Math.Min(frames - 1, first)
                    Dim o As Integer = _dataStart + f * _blockAlign
                    left = Math.Max(left, Sample(o))
                    right = Math.Max(right, Sample(If(_channels > 1, o + _bytesPerSample, o)))
                Next
                Dim gain As Single = _volume / 100.0F
                left *= gain * Math.Min(1, (100 - _balance) / 100.0F)
                right *= gain * Math.Min(1, (100 + _balance) / 100.0F)
            End If
            Return {Math.Max(left, right), left, right}
        End Function

        Private Function Sample(offset As Integer) As Single
            If _bytesPerSample = 1 Then Return Math.Abs(_pcm(offset) - 128) / 128.0F
            Return Math.Abs(CInt(BitConverter.ToInt16(_pcm, offset))) / 32768.0F
        End Function

        ' Controls
        Private Property ControlsPosition As Double Implements IWMPControls.currentPosition
            Get
                Return If(_state = WMPPlayState.wmppsPlaying, Position(), _startPosition)
            End Get
            Set(value As Double)
                _startPosition = Math.Max(0, Math.Min(value, _duration))
                If _clock.IsRunning Then _clock.Restart()
            End Set
        End Property

        Private Sub ControlsPlay() Implements IWMPControls.play
            If _state <> WMPPlayState.wmppsPlaying Then PlayNow()
        End Sub

        Private Sub ControlsPause() Implements IWMPControls.pause
            If _state <> WMPPlayState.wmppsPlaying Then Exit Sub
            _startPosition = Position()
            _clock.Reset()
            _ticker.Stop()
            SetState(WMPPlayState.wmppsPaused)
        End Sub

        Private Sub ControlsStop() Implements IWMPControls.stop
            _clock.Reset()
            _ticker.Stop()
            _startPosition = 0
            If _url <> "" Then SetState(WMPPlayState.wmppsStopped)
        End Sub

        ' Settings
        Private Property SettingsVolume As Integer Implements IWMPSettings.volume
            Get
                Return _volume
            End Get
            Set(value As Integer)
                _volume = Math.Max(0, Math.Min(100, value))
            End Set
        End Property
        Private Property SettingsBalance As Integer Implements IWMPSettings.balance
            Get
                Return _balance
            End Get
            Set(value As Integer)
                _balance = Math.Max(-100, Math.Min(100, value))
            End Set
        End Property
        Private Property SettingsMute As Boolean Implements IWMPSettings.mute
            Get
                Return _mute
            End Get
            Set(value As Boolean)
                _mute = value
            End Set
        End Property

        ' Media
        Private ReadOnly Property MediaDuration As Double Implements IWMPMedia.duration
            Get
                Return _duration
            End Get
        End Property

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then close() : _ticker.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
