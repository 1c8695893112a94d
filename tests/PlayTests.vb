Imports WMPLib.WMPPlayState

''' <summary>Browsing and playing recordings, on WAV files the tests write into their own store.</summary>
Public Class PlayTests
    Implements IDisposable
    ''' <summary>
    ''' Store ends in "/", so paths are built by appending. Tone puts each file in a month folder
    ''' named by the first seven characters of its name, such as "2026_12".
    ''' </summary>
    Private Shared ReadOnly Store As String = Path.Combine(UI.Home, "playstore") & "/"
    Private Const A As String = "2026_12_15_1430_201.I.0301234_12_ABC1"   ' 3 s, left loud
    Private Const B As String = "2026_12_16_0930_202.O.0309999_5_ABC2"    ' 5 s, right loud
    Private Const C As String = "2026_12_17_1000_203.I.0305555_7_ABC3"    ' 2 s

    ''' <summary>Writes a two-channel 16-bit tone of 8000 samples a second.</summary>
    Private Shared Sub Tone(name As String, seconds As Integer, left As Short, right As Short)
        Const rate As Integer = 8000
        Directory.CreateDirectory(Store & Mid(name, 1, 7))
        Using w As New BinaryWriter(File.Create(Store & Mid(name, 1, 7) & "/" & name))
            ' Data bytes are seconds × 8000 frames × 4 bytes. A's 3 s give 96000, which the
            ' listing shows as 96.
            Dim data As Integer = seconds * rate * 4
            ' A Char array writes one byte per ASCII character, and an Integer writes four bytes,
            ' little-endian.
            w.Write("RIFF".ToCharArray()) : w.Write(36 + data) : w.Write("WAVEfmt ".ToCharArray())
            ' fmt chunk: size 16, format 1 (PCM), 2 channels, 8000 Hz, byte rate rate × 4, then
            ' block align 4 and 16 bits below.
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(2)) : w.Write(rate) : w.Write(rate * 4)
            w.Write(CShort(4)) : w.Write(CShort(16)) : w.Write("data".ToCharArray()) : w.Write(data)
            For i As Integer = 0 To seconds * rate - 1
                ' A 440 Hz sine. Each channel peaks at its amplitude argument, so A's left channel
                ' (16000) is twice its right (8000).
                Dim s As Double = Math.Sin(i * 2 * Math.PI * 440 / rate)
                w.Write(CShort(s * left)) : w.Write(CShort(s * right))
            Next
        End Using
    End Sub

    ''' <summary>
    ''' The store path found at the start of a test, which Dispose writes back.
    ''' </summary>
    Private Shared foundStore As String

    ''' <summary>Sets the store path as setup_lesen does, and lists December with no filters.</summary>
    Private Shared Function Ready() As ixbeDex.Form1
        Dim f = UI.Main()
        ' Read before it is overwritten a few lines below.
        foundStore = ixbeDex.My.MyProject.Forms.Konfig.PlStorePath.Text
        ' The result is not asserted here, unlike in Started in the pcap tests.
        UI.Pump(3, Function() Not f.playRemote)    ' the first PLTimer tick clears it
        ' Files are written only when the store folder is missing, so a folder kept from an
        ' earlier run is reused as it stands.
        If Not Directory.Exists(Store) Then
            ' A is 3 s with the left channel louder, B is 5 s with the right channel louder, and C
            ' is 2 s with both channels equal.
            Tone(A & ".wav", 3, 16000, 8000) : Tone(B & ".wav", 5, 8000, 16000) : Tone(C & ".wav", 2, 16000, 16000)
            ' An mp3 of zero bytes, which only appears once the listing is switched to MP3.
            File.WriteAllBytes(Store & "2026_12/2026_12_18_1200_205.O.0308888_3_ABC5.mp3", New Byte(2000) {})
            Tone("2026_11_01_0800_201.O.0301111_1_X.wav", 1, 1000, 1000)
            ' The October names carry a three-digit time, "930", and an unknown direction, "U",
            ' for the name-parsing test.
            Tone("2026_10_05_930_207.O.0304444_9_ID9.wav", 1, 1000, 1000)
            Tone("2026_10_06_1015_208.U.0302222_0_ID8.wav", 1, 1000, 1000)
        End If
        f.EE.PerformClick()
        ixbeDex.My.MyProject.Forms.Konfig.PlStorePath.Text = Store
        f.StoreRoot = Store
        ' Clears every filter and sort choice, so a previous test cannot narrow or reorder the
        ' list.
        f.AFilter.Text = "" : f.BFilter.Text = "" : f.IOdir = "*" : f.formatTyp = 0 : f.DateHeader.Tag = ""
        ' As at start: no server view, no store or month kept from an archive or rescue visit.
        f.BeAslave = False : f.HttpView = False : f.StoreRTtmp = "" : f.PerioTmp = ""
        f.Normlist.PerformClick()
        ' Normlist toggles, so a second click makes sure showDirflag ends up set.
        If Not f.showDirflag Then f.Normlist.PerformClick()
        f.TagFilter.SelectedIndex = 0
        ' Selecting December lists A, B and C.
        f.Period.SelectedIndex = f.Period.Items.IndexOf("2026_12")
        Return f
    End Function

    ''' <summary>Leaves the window as it starts: nothing loaded, no month listed, the store path as found.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit builds the class anew for each test and disposes it afterwards, so this cleanup
        ' runs after every test.
        UI.Run(Sub()
                   Dim f = UI.Main()
                   f.EE.PerformClick()
                   ixbeDex.My.MyProject.Forms.Konfig.PlStorePath.Text = foundStore
                   f.StoreRoot = foundStore
                   ' With Periode cleared and Normlist clicked again, no month stays listed.
                   f.Periode = ""
                   f.Normlist.PerformClick()
                   If Not f.showDirflag Then f.Normlist.PerformClick()
               End Sub)
    End Sub

    Private Shared Sub Pick(f As ixbeDex.Form1, ParamArray rows As Integer())
        ' Clears first, so only the given rows end up selected in the multi-select list.
        f.LBschoen.ClearSelected()
        For Each r In rows : f.LBschoen.SetSelected(r, True) : Next
    End Sub

    ''' <summary>Raises a protected OnXxx of a control, as the user's mouse or keyboard would.</summary>
    Private Shared Sub Raise(c As Control, name As String, e As EventArgs)
        ' The overload is chosen by the argument's runtime type, so it must match the handler's
        ' parameter exactly, for example MouseEventArgs for OnMouseDown.
        c.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Private Shared Sub Slide(f As ixbeDex.Form1, x As Integer)
        ' A press and release at x. At x = 0 the slider sits at its start, which the tests use to
        ' seek to 0 s.
        Raise(f.RecPosition2, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x, 0, 0))
        Raise(f.RecPosition2, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, x, 0, 0))
    End Sub

    Private Shared Function Pos(f As ixbeDex.Form1) As Double
        Return f.MediaPlayer1.Ctlcontrols.currentPosition
    End Function

    Private Shared Function Playing(f As ixbeDex.Form1, name As String) As Boolean
        ' Both conditions must hold: a paused track, or a different file playing, does not count.
        Return f.MediaPlayer1.playState = wmppsPlaying AndAlso f.MediaPlayer1.URL.EndsWith(name & ".wav")
    End Function

    ''' <summary>Samples the position for some seconds; returns the largest step back and forward.</summary>
    Private Shared Function Jumps(f As ixbeDex.Form1, seconds As Double) As Double()
        ' back and ahead start at 0. Steady forward play then gives back = 0 and ahead of about
        ' 0.02 s per sample.
        Dim last As Double = Pos(f), back As Double = 0, ahead As Double = 0
        Dim until As Date = Date.Now.AddSeconds(seconds)
        While Date.Now < until
            UI.Pump(0.02)
            Dim p As Double = Pos(f)
            ' Only the largest single step is kept. A loop from 3 s back to 1 s gives back ≈ 2.
            back = Math.Max(back, last - p) : ahead = Math.Max(ahead, p - last) : last = p
        End While
        Return {back, ahead}
    End Function

    <Fact>
    Sub NormlistListsTheMonthWithItsFilters()
        UI.Run(Sub()
                   Dim f = Ready()
                   Dim rows = Function() f.LBschoen.Items.Cast(Of String)().ToArray()
                   Assert.Equal({A & ".wav", B & ".wav", C & ".wav"}, f.MainLog.Items.Cast(Of String)())
                   ' Row format: date as dd-MM-yyyy, time, caller, "<-" for direction I, called
                   ' number, then 96 for A's 96000 data bytes.
                   Assert.Matches("^ 15-12-2026  14:30 +201 +\t<-  0301234 +\t +96$", rows()(0))
                   ' B's direction O shows "->", and its 5 s, 160000 data bytes, show as 160.
                   Assert.Matches("^ 16-12-2026  09:30 +202 +\t->  0309999 +\t +160$", rows()(1))
                   ' A first click on the date header reverses the order, putting C (17 December,
                   ' 64) on top. The second click restores it.
                   Raise(f.DateHeader, "OnClick", EventArgs.Empty)
                   Assert.Matches("^ 17-12-2026  10:00 .* 64$", rows()(0))
                   Raise(f.DateHeader, "OnClick", EventArgs.Empty)
                   ' Tag filter entry 16 leaves only B.
                   f.TagFilter.SelectedIndex = 16
                   Assert.Equal({B & ".wav"}, f.MainLog.Items.Cast(Of String)())
                   f.TagFilter.SelectedIndex = 0
                   ' IOin keeps only incoming recordings, leaving A and C, whose names carry I.
                   ' The second click lifts the filter.
                   f.IOin.PerformClick()
                   Assert.Equal({A & ".wav", C & ".wav"}, f.MainLog.Items.Cast(Of String)())
                   f.IOin.PerformClick()
                   ' MP3Butt switches the list to mp3 files, and WavButt switches it back.
                   Raise(f.MP3Butt, "OnClick", EventArgs.Empty)
                   Assert.Equal({"2026_12_18_1200_205.O.0308888_3_ABC5.mp3"}, f.MainLog.Items.Cast(Of String)())
                   Raise(f.WavButt, "OnClick", EventArgs.Empty)
                   ' November holds a single one-second recording.
                   f.Period.SelectedIndex = f.Period.Items.IndexOf("2026_11")
                   Assert.Equal(1, f.LBschoen.Items.Count)
                   Assert.StartsWith(" 01-11-2026  08:00", rows()(0))
               End Sub)
    End Sub

    <Fact>
    Sub FiltersMatchWholeFieldsOfTheName()
        UI.Run(Sub()
                   Dim f = Ready()
                   ' A filter must match a whole field. "20" matches none, since the callers 201,
                   ' 202 and 203 only start with it, so the list is empty and NoFiles is shown.
                   ' Enter applies the filter.
                   f.AFilter.Text = "20" : Raise(f.AFilter, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   Assert.Equal(0, f.MainLog.Items.Count)
                   Assert.True(f.NoFiles.Visible)
                   ' The wildcard lets "20*" match all three callers.
                   f.AFilter.Text = "20*" : Raise(f.AFilter, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   Assert.Equal(3, f.MainLog.Items.Count)
                   ' The B filter matches C's called number.
                   f.BFilter.Text = "0305555" : Raise(f.BFilter, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   Assert.Equal({C & ".wav"}, f.MainLog.Items.Cast(Of String)())
                   ' C is incoming, so the outgoing-only filter leaves nothing. The second click
                   ' lifts it.
                   f.IOout.PerformClick()
                   Assert.Equal(0, f.MainLog.Items.Count)
                   f.IOout.PerformClick()
                   f.AFilter.Text = "" : f.BFilter.Text = ""
               End Sub)
    End Sub

    <Fact>
    Sub PlayPauseSeekStopAndEject()
        UI.Run(Sub()
                   Dim f = Ready()
                   Try
                       Pick(f, 1)
                       f.ButPlay.PerformClick()
                       Assert.True(Playing(f, B))
                       Assert.EndsWith("Play", f.NotifyIcon1.Text)
                       ' RecPosition2 counts whole seconds, and its maximum of 5 equals B's
                       ' length.
                       Assert.True(UI.Pump(4, Function() f.RecPosition2.Value >= 2))
                       Assert.StartsWith("0:00:0", f.NPlus.Text)
                       Assert.Equal(5, f.RecPosition2.Maximum)
                       Slide(f, 0)
                       Assert.True(Pos(f) < 0.5)
                       ' Play toggles: pressed while playing, it pauses.
                       f.ButPlay.PerformClick()
                       Assert.Equal(wmppsPaused, f.MediaPlayer1.playState)
                       Assert.EndsWith("Pause", f.NotifyIcon1.Text)
                       Dim held As Double = Pos(f)
                       UI.Pump(0.5)
                       ' The position must not move while paused.
                       Assert.Equal(held, Pos(f))
                       f.ButPlay.PerformClick()
                       Assert.True(Playing(f, B))
                       f.ButStop.PerformClick()
                       Assert.Equal(wmppsStopped, f.MediaPlayer1.playState)
                       ' Stop rewinds the slider to 0.
                       Assert.Equal(0, f.RecPosition2.Value)
                       Assert.EndsWith("Stop", f.NotifyIcon1.Text)
                       f.EE.PerformClick()
                       Assert.EndsWith("No Track", f.NotifyIcon1.Text)
                       Assert.Equal("--", f.RecCNT.Text)
                       Assert.Equal("", f.OrgUrl.Text)
                   Finally
                       f.EE.PerformClick()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Sub NextAndPreviousMoveThroughTheSelection()
        UI.Run(Sub()
                   Dim f = Ready()
                   Try
                       ' RecCNT shows the track's 1-based place in the selection as two digits.
                       Pick(f, 0, 1, 2)
                       f.ButPlay.PerformClick()
                       Assert.True(Playing(f, A))
                       Assert.Equal("01", f.RecCNT.Text)
                       f.NextRecord.PerformClick()
                       Assert.True(UI.Pump(3, Function() Playing(f, B)))
                       f.ButPlay.PerformClick()
                       Assert.Equal(wmppsPaused, f.MediaPlayer1.playState)
                       f.ButPlay.PerformClick()
                       Assert.True(Playing(f, B))
                       Dim d = ixbeDex.My.MyProject.Forms.Dictate
                       d.Show()
                       ' Dictate's ButREV steps back to the previous track of the selection.
                       d.ButREV.PerformClick()
                       Assert.True(UI.Pump(3, Function() Playing(f, A)))
                       d.Hide()
                       ' Allows up to 6 s for A's 3 s to run out, then B must follow on its own,
                       ' counted as "02".
                       Assert.True(UI.Pump(6, Function() Playing(f, B)))    ' A ends, B follows
                       Assert.Equal("02", f.RecCNT.Text)
                   Finally
                       ixbeDex.My.MyProject.Forms.Dictate.Hide()
                       f.EE.PerformClick()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Sub LoopingRepeatsTheTrack()
        UI.Run(Sub()
                   Dim f = Ready()
                   Try
                       Pick(f, 2)
                       ' Looping1 is a toggle whose Tag is "1" while on, which the Finally checks.
                       f.Looping1.PerformClick()
                       f.ButPlay.PerformClick()
                       ' C lasts 2 s. First the end must pass with nothing playing, then the track
                       ' must start again.
                       Assert.True(UI.Pump(4, Function() Not Playing(f, C)))    ' the end
                       Assert.True(UI.Pump(3, Function() Playing(f, C)))
                   Finally
                       If f.Looping1.Tag = "1" Then f.Looping1.PerformClick()
                       f.EE.PerformClick()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Sub NextAtTheEndOfTheList()
        UI.Run(Sub()
                   Dim f = Ready()
                   Try
                       ' A selection of several wraps from its last track to its first.
                       Pick(f, 0, 1)
                       f.ButPlay.PerformClick()
                       f.NextRecord.PerformClick()
                       Assert.True(UI.Pump(3, Function() Playing(f, B)))
                       ' With A and B selected, Next from B wraps back to A, and the counter
                       ' returns to "01".
                       f.NextRecord.PerformClick()
                       Assert.True(UI.Pump(3, Function() Playing(f, A)))
                       Assert.Equal("01", f.RecCNT.Text)
                       f.EE.PerformClick()
                       ' One selected recording steps to the next row, and stays on the last.
                       Pick(f, 1)
                       f.ButPlay.PerformClick()
                       f.NextRecord.PerformClick()
                       Assert.True(Playing(f, C))
                       Assert.Equal(2, f.LBschoen.SelectedIndex)
                       ' On the last row, C, Next keeps playing C.
                       f.NextRecord.PerformClick()
                       Assert.True(Playing(f, C))
                       f.PrevRecord.PerformClick()
                       Assert.True(Playing(f, B))
                       ' Previous moves the MainLog selection along with the row.
                       Assert.Equal({1}, f.MainLog.SelectedIndices.Cast(Of Integer)())
                   Finally
                       f.EE.PerformClick()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Sub VolumeBalanceMuteAndPresetsReachThePlayer()
        UI.Run(Sub()
                   Dim f = Ready()
                   Dim s = f.MediaPlayer1.settings
                   ' Sets the value, then raises scroll and mouse leave, as at the end of a drag.
                   Dim slide = Sub(t As TrackBar, v As Integer)
                                   t.Value = v
                                   Raise(t, "OnScroll", EventArgs.Empty)
                                   Raise(t, "OnMouseLeave", EventArgs.Empty)
                               End Sub
                   slide(f.Volsumme2, 40)
                   Assert.Equal(40, s.volume)
                   ' For a player volume of 40, VolVal reads 60; the two add up to 100.
                   Assert.Equal("60", f.VolVal.Text)
                   slide(f.LeftVolume2, 20)
                   ' Each side slider at 20 shifts the balance by 60 toward the other side: +60
                   ' for the left slider, −60 for the right.
                   Assert.Equal(60, s.balance)
                   slide(f.RightVolume2, 20)
                   Assert.Equal(-60, s.balance)
                   ' LOnOff moves the balance fully to 100 and back to 0. ROnOff does the same
                   ' toward −100.
                   f.LOnOff.PerformClick()
                   Assert.Equal(100, s.balance)
                   f.LOnOff.PerformClick()
                   Assert.Equal(0, s.balance)
                   f.ROnOff.PerformClick()
                   Assert.Equal(-100, s.balance)
                   f.ROnOff.PerformClick()
                   f.ButMute.PerformClick()
                   Assert.True(s.mute)
                   Assert.Equal("--", f.VolVal.Text)
                   f.ButMute.PerformClick()
                   Assert.False(s.mute)
                   ' Muted again, so the slider move below can be checked to lift the mute.
                   f.ButMute.PerformClick()
                   slide(f.Volsumme2, 60)
                   Assert.False(s.mute)
                   ' SetmyVol keeps the current 60 as the preset. MaxVol sets 100 and centres the
                   ' balance, and myVol returns to 60.
                   f.SetmyVol.PerformClick()
                   Raise(f.MaxVol, "OnClick", EventArgs.Empty)
                   Assert.Equal(100, s.volume)
                   Assert.Equal(0, s.balance)
                   Raise(f.myVol, "OnClick", EventArgs.Empty)
                   Assert.Equal(60, s.volume)
                   ' Leaves full volume for the tests that follow.
                   Raise(f.MaxVol, "OnClick", EventArgs.Empty)
               End Sub)
    End Sub

    <Fact>
    Sub MetersShowTheLevelsOfThePlayingAudio()
        UI.Run(Sub()
                   Dim f = Ready()
                   Try
                       ' Full volume, so the meters follow the file's own amplitudes.
                       Raise(f.MaxVol, "OnClick", EventArgs.Empty)
                       Pick(f, 0)
                       f.ButPlay.PerformClick()
                       Assert.True(UI.Pump(4, Function() f.Lev3 > 0 AndAlso f.Lev3 < 27))
                       ' A's left peak of 16000 is about half of 32767, and its right of 8000
                       ' about a quarter. The ranges put half scale near 48 and a quarter near 24.
                       Assert.InRange(f.Lev2, 45, 50)     ' left at half scale
                       Assert.InRange(f.Lev3, 21, 26)     ' right at a quarter
                       Assert.InRange(f.DelLeft.Value, 20, 28)
                       ' ALev2 is Lev2 doubled, capped at MyOffset.
                       Assert.Equal(Math.Min(f.Lev2 * 2, f.MyOffset), f.ALev2)
                       f.ButX2.PerformClick()
                       ' After ButX2, ALev3 is Lev3 × 4, capped at MyOffset. The second click
                       ' switches back.
                       Assert.True(UI.Pump(1, Function() f.ALev3 = Math.Min(f.Lev3 * 4, f.MyOffset)))
                       f.ButX2.PerformClick()
                       ' With Daempf2 the left meter follows a drop at once; the others fall slowly.
                       f.Daempf2.PerformClick()
                       ' Dropping the volume to 20 must pull Lev2 below 12 within 2 s while Lev1
                       ' still reads above 20.
                       f.Volsumme2.Value = 20 : Raise(f.Volsumme2, "OnScroll", EventArgs.Empty)
                       Assert.True(UI.Pump(2, Function() f.Lev2 < 12))
                       Assert.True(f.Lev1 > 20)
                       f.Daempf2.PerformClick()
                   Finally
                       f.EE.PerformClick()
                       ' Restores the volume lowered in the Daempf2 step.
                       Raise(f.MaxVol, "OnClick", EventArgs.Empty)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Sub SegmentMarksLoopAndClear()
        UI.Run(Sub()
                   Dim f = Ready()
                   Try
                       Pick(f, 1)
                       f.ButPlay.PerformClick()
                       ' SlMemory's Tag is "M" while the panel is open, which the Finally uses to
                       ' close it.
                       Raise(f.SlMemory, "OnClick", EventArgs.Empty)     ' opens the marks panel
                       ' Snap2 picks the second slot. AussB1 then sets its A mark and AussB2 its B
                       ' mark at the current second.
                       f.Snap2.PerformClick()
                       Assert.True(UI.Pump(3, Function() f.RecPosition2.Value >= 1))
                       f.AussB1.PerformClick()
                       Assert.True(UI.Pump(4, Function() f.RecPosition2.Value >= 3))
                       f.AussB2.PerformClick()
                       ' The marks show as mm:ss.
                       Assert.Equal("00:01", f.Auss2A.Text)
                       Assert.Equal("00:03", f.Auss2B.Text)
                       f.NAussLoop.PerformClick()
                       ' Within 3.5 s the loop must bring at least one step back of more than 1 s,
                       ' from 3 to 1.
                       Assert.True(Jumps(f, 3.5)(0) > 1)     ' back from B to A
                       Assert.True(Playing(f, B))
                       f.AussALL.PerformClick()
                       Assert.True(f.DoAllLoop)
                       ' Clearing slot 2 turns its loop off and empties its label.
                       f.Ausspin2.PerformClick()
                       Assert.False(f.DoAussLoop)
                       Assert.Equal("", f.Auss2A.Text)
                       ' Moving A of the first slot keeps its B.
                       f.Snap1.PerformClick()
                       f.AussB1.PerformClick()
                       f.AussB2.PerformClick()
                       Dim markB = f.Auss1B.Tag
                       f.AussB1.PerformClick()
                       Assert.Equal(markB, f.Auss1B.Tag)
                   Finally
                       If f.DoAllLoop Then f.AussALL.PerformClick()
                       If f.SlMemory.Tag = "M" Then Raise(f.SlMemory, "OnClick", EventArgs.Empty)
                       f.EE.PerformClick()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Sub SegmentWithAAfterBIsSkipped()
        UI.Run(Sub()
                   Dim f = Ready()
                   Try
                       Pick(f, 1)
                       f.ButPlay.PerformClick()
                       Raise(f.SlMemory, "OnClick", EventArgs.Empty)     ' opens the marks panel
                       ' In slot 3, A is set at 3 s, then B at 1 s after seeking back, so A comes
                       ' after B.
                       f.Snap3.PerformClick()
                       Assert.True(UI.Pump(4, Function() f.RecPosition2.Value >= 3))
                       f.AussB1.PerformClick()
                       Slide(f, 0)
                       Assert.True(UI.Pump(3, Function() f.RecPosition2.Value >= 1))
                       f.AussB2.PerformClick()
                       f.NAussLoop.PerformClick()
                       ' The marks are kept as given, A = 3 and B = 1, not swapped.
                       Assert.True(f.AussVon = 3 AndAlso f.AussBis = 1)
                       Slide(f, 0)
                       ' Starting from 0, playback passes 1 s and must jump forward by more than
                       ' 0.8 s to A at 3 s.
                       Assert.True(Jumps(f, 2.5)(1) > 0.8)     ' from between B and A on to A
                       Assert.True(Pos(f) >= 3)
                   Finally
                       If f.SlMemory.Tag = "M" Then Raise(f.SlMemory, "OnClick", EventArgs.Empty)
                       f.EE.PerformClick()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Sub DetailsOfTheSelectedRecordingAndItsCallRecord()
        UI.Run(Sub()
                   Dim f = Ready()
                   ' The call record lies beside the recording with the same base name and .xml,
                   ' encrypted with AESver.
                   Dim xml As String = Store & "2026_12/" & A & ".xml"
                   Try
                       File.WriteAllText(xml, f.AESver("<cdr><record><id>ID77</id><alert-duration>4</alert-duration>" &
                           "<call-duration>12</call-duration><obj>Desk</obj><time>15.12.2026 14:30:05</time><dir>i</dir>" &
                           "<flow><ev status=""co"" ep1_number=""0301234"" ep2_number=""201"" /></flow></record></cdr>"))
                       Pick(f, 0)
                       Assert.Equal("201", f.LabCaller.Text.Trim())
                       Assert.Equal("0301234", f.LabCalled.Text.Trim())
                       Assert.Equal("ABC1", f.LabID.Text)
                       Assert.Equal("12 s.", f.LabTTA.Text)
                       Assert.Equal("15.12.2026  14:30", f.DateLab.Text)
                       Assert.Equal("96", f.FDim.Text)
                       Assert.Equal(1, f.ListView1.Items.Count)
                       Assert.Equal("15.12.2026 14:30:05", f.ListView1.Items(0).Text)
                       ' TrackTime is the record's time in seconds since midnight: 14 × 3600 + 30
                       ' × 60 + 5 = 52205.
                       Assert.Equal(14 * 3600 + 30 * 60 + 5, f.TrackTime)
                       ' More flow entries than rows: the first rows are still listed.
                       File.WriteAllText(xml, f.AESver("<cdr><record><id>ID77</id><alert-duration>4</alert-duration>" &
                           "<call-duration>12</call-duration><obj>Desk</obj><time>15.12.2026 14:30:05</time><dir>i</dir><flow>" &
                           String.Concat(Enumerable.Repeat("<ev status=""co"" ep1_number=""0301234"" ep2_number=""201"" />", 120)) & "</flow></record></cdr>"))
                       ' Selecting another row and then row 0 again makes A's details be read anew
                       ' from the rewritten file.
                       Pick(f, 1)
                       Pick(f, 0)
                       ' The record has 120 flow events, and 20 rows are listed.
                       Assert.Equal(20, f.ListView1.Items.Count)
                   Finally
                       ' Deleted, so later tests see A without a call record.
                       File.Delete(xml)
                       f.LBschoen.ClearSelected()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Sub NameParsingOfShortTimesAndUnknownDirection()
        UI.Run(Sub()
                   Dim f = Ready()
                   f.Period.SelectedIndex = f.Period.Items.IndexOf("2026_10")
                   ' The three-digit time "930" is read as 09:30.
                   Assert.StartsWith(" 05-10-2026  09:30", f.LBschoen.Items(0).ToString())
                   Pick(f, 0)
                   Assert.Equal("05.10.2026  09:30", f.DateLab.Text)
                   Assert.Equal("207", f.LabCaller.Text)
                   Assert.Equal("0304444", f.LabCalled.Text)
                   ' The "9 s." comes from the name's duration field, since this recording has no
                   ' call record.
                   Assert.Equal("9 s.", f.LabTTA.Text)
                   Assert.Equal("ID9", f.LabID.Text)
                   Pick(f, 1)
                   Assert.Equal("06.10.2026  10:15", f.DateLab.Text)
                   ' Direction "U" leaves both numbers as " ?".
                   Assert.Equal(" ?", f.LabCaller.Text)
                   Assert.Equal(" ?", f.LabCalled.Text)
                   f.LBschoen.ClearSelected()
               End Sub)
    End Sub
End Class
