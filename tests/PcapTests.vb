Imports System.Security.Cryptography
Imports System.Text

''' <summary>pcap recordings, encrypted recordings, plain-player mode and transcription.</summary>
Public Class PcapTests
    Private Shared ReadOnly Folder As String = Path.Combine(UI.Home, "pcap")

    <Fact>
    Sub PcapCallPlaysAsWaveWithOneDirectionPerChannel()
        ' Left: µ-law 80 00 FF = 32124 -32124 0 from 0 s; right: A-law AA 2A D5 = 32256 -32256 8, 0.25 s later.
        Dim dir As String = NewFolder("call")
        Dim pcap As New List(Of Byte)(New Byte() {&HD4, &HC3, &HB2, &HA1, 2, 0, 4, 0, 0, 0, 0, 0, 0, 0, 0, 0, 255, 255, 0, 0, 1, 0, 0, 0})
        ' There are 25 packets per side, each with 160 samples, so each direction carries 4000
        ' samples. At 8000 Hz that is half a second.
        For i As Integer = 0 To 24
            For side As Integer = 0 To 1
                ' The three codes repeat through the payload, so sample n of a channel decodes
                ' code n Mod 3. The expected values are in the comment above.
                Dim codes As Byte() = If(side = 0, New Byte() {&H80, &H0, &HFF}, New Byte() {&HAA, &H2A, &HD5})
                Dim voice As Byte() = Enumerable.Range(0, 160).Select(Function(k) codes(k Mod 3)).ToArray()
                ' RTP header: version 2, payload type 0 (µ-law) on the left and 8 (A-law) on the
                ' right, sequence number i, and timestamp i × 160 split into its two low bytes.
                ' The source id side + 1 keeps the two streams apart.
                Dim rtp As Byte() = {&H80, CByte(side * 8), 0, CByte(i), 0, 0, CByte(i * 160 >> 8), CByte(i * 160 And 255), 0, 0, 0, CByte(side + 1)}
                ' UDP ports are 5000 or 5001 to 6000. The length field counts the 8-byte header,
                ' 12 bytes of RTP and 160 of voice, 180 in all, which fits in its low byte.
                Dim udp As Byte() = {&H13, CByte(&H88 + side), &H17, &H70, 0, CByte(8 + 12 + 160), 0, 0}
                Dim ip As Byte() = {&H45, 0, 0, CByte(20 + 8 + 12 + 160), 0, 0, 0, 0, 64, 17, 0, 0, 10, 0, 0, CByte(side + 1), 10, 0, 0, CByte(2 - side)}
                ' Twelve zero bytes stand for the two MAC addresses. EtherType 08 00 (IPv4)
                ' follows, then the IP packet.
                Dim frame As Byte() = New Byte(11) {}.Concat({CByte(8), CByte(0)}).Concat(ip).Concat(udp).Concat(rtp).Concat(voice).ToArray()
                ' Packets are 20 ms apart. The right side is shifted by 250000 µs, which at 8000
                ' samples a second is 2000 samples, the frame where the right channel first
                ' sounds.
                Dim usec As Integer = i * 20000 + side * 250000
                ' Record header: whole seconds from 100 with any carry, the remainder in
                ' microseconds, then captured and original length, both the whole frame. For i =
                ' 24 on the right, usec = 730000, giving 100 s and 730000 µs.
                For Each n As Integer In {100 + usec \ 1000000, usec Mod 1000000, frame.Length, frame.Length}
                    pcap.AddRange(BitConverter.GetBytes(n))
                Next
                pcap.AddRange(frame)
            Next
        Next
        File.WriteAllBytes(Path.Combine(dir, "call.pcap"), pcap.ToArray())
        UI.Run(Sub()
                   Dim f = Started()
                   EnterPlainPlayer(f, dir)
                   Try
                       ' PcapButt switches the listing from audio files to the folder's pcap
                       ' files. LeavePlainPlayer clicks WavButt to switch back.
                       Raise(f.PcapButt, "OnClick")
                       Assert.Equal({"call.pcap"}, Listed(f))
                       f.MainLog.SelectedIndex = 0
                       f.ButPlay.PerformClick()
                       ' Playing a pcap writes a WAV with the same base name into the browsed
                       ' folder and plays that file instead.
                       Assert.Equal(f.BrowseDir.Text & "call.wav", f.MediaPlayer1.URL)
                       Dim wav As Byte() = File.ReadAllBytes(Path.Combine(dir, "call.wav"))
                       ' Reads the 16-bit sample of frame frm and channel ch. Samples start after
                       ' the 44-byte header, with 4 bytes per stereo frame.
                       Dim sample = Function(frm As Integer, ch As Integer) CInt(BitConverter.ToInt16(wav, 44 + frm * 4 + ch * 2))
                       ' The channel count sits at offset 22 and the sample rate at 24. The WAV
                       ' has one channel per direction at the codecs' 8000 Hz.
                       Assert.Equal({2, 8000}, {BitConverter.ToInt16(wav, 22), BitConverter.ToInt32(wav, 24)})
                       Assert.Equal({32124, -32124, 0, 0}, {sample(0, 0), sample(1, 0), sample(2, 0), sample(0, 1)})
                       ' The right channel stays at zero through frame 1999 and starts its A-law
                       ' values exactly at frame 2000, the 0.25 s offset.
                       Assert.Equal({0, 32256, -32256, 8}, {sample(1999, 1), sample(2000, 1), sample(2001, 1), sample(2002, 1)})
                   Finally
                       LeavePlainPlayer(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Sub EncryptedRecordingsPlayFromTheirDecryptedCopyByteExact()
        ' Every byte value, so that the code page that turns the decrypted text back into bytes shows.
        Dim audio As Byte() = Wave(1, Enumerable.Range(0, 4096).Select(Function(k) CByte(k Mod 256)).ToArray())
        ' Code page 1252 gives one character for each of the 256 byte values. The decrypted text
        ' only returns the original bytes if it is turned back with that same page.
        Dim text As String = Encoding.GetEncoding(1252).GetString(audio)
        Dim store As String = NewFolder("store") & "/"
        Directory.CreateDirectory(store & "2024_05")
        Dim rec = Function(name As String) store & "2024_05/" & name
        ' The same text is encrypted in the user-key format under two different keys, and a third
        ' copy is kept unencrypted.
        File.WriteAllText(rec("2024_05_17_1030_100.I.200.wav"), UserKeyEncrypt(text, "secret"))
        File.WriteAllText(rec("2024_05_17_1031_100.I.201.wav"), UserKeyEncrypt(text, "other"))
        File.WriteAllBytes(rec("2024_05_17_1033_100.I.203.wav"), audio)
        UI.Run(Sub()
                   Dim f = Started()
                   ' The copy encrypted with the window's own AESver can only be written once the
                   ' window exists.
                   File.WriteAllText(rec("2024_05_17_1032_100.I.202.wav"), f.AESver(text))
                   Dim restore As Action = UseStore(f, store)
                   Try
                       ' With no user key, the AESver copy plays. With "secret", the copy made
                       ' under that key plays.
                       For Each key In {"", "secret"}
                           f.UserSchluessel = key
                           Dim name As String = If(key = "", "2024_05_17_1032_100.I.202.wav", "2024_05_17_1030_100.I.200.wav")
                           PlayTrack(f, name)
                           ' An encrypted recording plays from a decrypted copy under myREC, not
                           ' from its place in the store.
                           Assert.Equal(f.myREC & name, f.MediaPlayer1.URL)
                           Assert.Equal(audio, File.ReadAllBytes(f.MediaPlayer1.URL))
                           f.EE.PerformClick()
                           Assert.False(File.Exists(f.myREC & name))
                       Next
                       ' With the wrong key it is refused on every try and leaves no copy.
                       For Each attempt In {1, 2}
                           ' The key still set is "secret", so 201, encrypted under "other",
                           ' cannot be opened. Two tries show that a refusal leaves nothing behind
                           ' that would let a later try through.
                           PlayTrack(f, "2024_05_17_1031_100.I.201.wav")
                           Assert.True(f.AESnoGo)
                           Assert.Equal("", f.MediaPlayer1.URL)
                           Assert.False(File.Exists(f.myREC & "2024_05_17_1031_100.I.201.wav"))
                       Next
                       ' A plain recording after it plays from its own place.
                       PlayTrack(f, "2024_05_17_1033_100.I.203.wav")
                       ' The URL may hold backslashes, so it is normalised to "/" before it is
                       ' compared with the path built by rec.
                       Assert.Equal(rec("2024_05_17_1033_100.I.203.wav"), f.MediaPlayer1.URL.Replace("\", "/"))
                       f.UserSchluessel = "other"
                       ' Once the key matches, the recording that was refused twice plays,
                       ' byte-exact.
                       PlayTrack(f, "2024_05_17_1031_100.I.201.wav")
                       Assert.Equal(audio, File.ReadAllBytes(f.MediaPlayer1.URL))
                   Finally
                       ' Runs even when an assertion fails, so the user key and the store path
                       ' never leak into other tests.
                       f.EE.PerformClick()
                       f.UserSchluessel = ""
                       restore()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Sub PcapThatCannotBeConvertedIsNotPlayed()
        Dim store As String = NewFolder("badpcap") & "/"
        Directory.CreateDirectory(store & "2024_05")
        ' The name ends in .pcap, but the content is SIP-like text with no pcap header, so no WAV
        ' can be made from it.
        File.WriteAllText(store & "2024_05/2024_05_17_1040_100.I.205.pcap", "INVITE sip:205" & New String("x"c, 2000))
        UI.Run(Sub()
                   Dim f = Started()
                   Dim restore As Action = UseStore(f, store)
                   Try
                       PlayTrack(f, "2024_05_17_1040_100.I.205.pcap")
                       ' A failed conversion leaves the player with no URL at all.
                       Assert.Equal("", f.MediaPlayer1.URL)
                   Finally
                       f.EE.PerformClick()
                       restore()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Sub PlainPlayerListsOnlyAudioAndShowsTheMp3Tag()
        Dim dir As String = NewFolder("plain")
        ' MPEG-1 layer III frames (128 kbit/s, 44.1 kHz, 417 bytes) and an ID3v1.1 tag.
        Dim mp3 As New List(Of Byte)
        ' Five frames, each a 4-byte header (MPEG-1 layer III, 128 kbit/s, 44.1 kHz, no padding)
        ' plus 413 zero bytes. The frame length is 144 × 128000 / 44100 rounded down, which is
        ' 417.
        For i As Integer = 1 To 5
            mp3.AddRange({&HFF, &HFB, &H90, &H0}) : mp3.AddRange(New Byte(412) {})
        Next
        ' ID3v1 tag: "TAG", then the title from offset 3, the year at 93 and the track number at
        ' 126. Byte 125 stays zero, which marks ID3v1.1.
        Dim tag As Byte() = New Byte(127) {}
        Encoding.ASCII.GetBytes("TAGThe Title").CopyTo(tag, 0)
        Encoding.ASCII.GetBytes("1999").CopyTo(tag, 93)
        tag(126) = 7
        mp3.AddRange(tag)
        File.WriteAllBytes(Path.Combine(dir, "song.mp3"), mp3.ToArray())
        ' Of the five files written here, the .txt and the .pcap are expected to stay out of the
        ' audio listing.
        File.WriteAllBytes(Path.Combine(dir, "talk.wav"), Wave(1, New Byte(2000) {}))
        File.WriteAllBytes(Path.Combine(dir, "music.wma"), New Byte(2000) {})
        File.WriteAllText(Path.Combine(dir, "talk.txt"), "note")
        File.WriteAllBytes(Path.Combine(dir, "call.pcap"), New Byte(2000) {})
        UI.Run(Sub()
                   Dim f = Started()
                   EnterPlainPlayer(f, dir)
                   Try
                       ' The listing is sorted before comparing, so only membership is checked,
                       ' not display order.
                       Assert.Equal({"music.wma", "song.mp3", "talk.wav"}, Listed(f).OrderBy(Function(s) s).ToArray())
                       f.MainLog.SelectedItem = "song.mp3"
                       f.ButPlay.PerformClick()
                       Assert.Equal(f.BrowseDir.Text & "song.mp3", f.MediaPlayer1.URL)
                       ' The tag's year goes to DateLab, and "track - title" goes to LabID.
                       Assert.Equal({"1999", "7 - The Title"}, {f.DateLab.Text, f.LabID.Text})
                   Finally
                       LeavePlainPlayer(f)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Sub TranscriptionSwitchesToTheChannelThatTalksAndPauses()
        ' Left talks for 1 s, then right for 8 s (16-bit stereo, 8 kHz).
        Dim pcm As New List(Of Byte)
        ' 72000 stereo frames at 8000 Hz make 9 s. The talking channel flips between +20000 and
        ' −20000 on every sample, a square wave at 4000 Hz.
        For k As Integer = 0 To 71999
            Dim loud As Short = If(k Mod 2 = 0, 20000S, -20000S)
            pcm.AddRange(BitConverter.GetBytes(If(k < 8000, loud, 0S)))
            pcm.AddRange(BitConverter.GetBytes(If(k < 8000, 0S, loud)))
        Next
        Dim store As String = NewFolder("dictate") & "/"
        Directory.CreateDirectory(store & "2024_06")
        File.WriteAllBytes(store & "2024_06/2024_06_03_0915_300.O.400.wav", Wave(2, pcm.ToArray()))
        UI.Run(Sub()
                   Dim f = Started()
                   Dim restore As Action = UseStore(f, store)
                   Dim dictate = ixbeDex.My.MyProject.Forms.Dictate
                   Try
                       ' The Transcription menu item is reached through its strip's OnItemClicked,
                       ' since a ToolStripItem offers no PerformClick of the kind a control does.
                       Raise(f.ContSetup, "OnItemClicked", New ToolStripItemClickedEventArgs(f.Transcription))
                       Assert.True(dictate.Visible And f.TransSW.Visible)
                       ' Scrolling the Dictate slider carries its value over to TransSW on the
                       ' main window.
                       dictate.TrackBar1.Value = 30
                       Raise(dictate.TrackBar1, "OnScroll")
                       Assert.Equal(30, f.TransSW.Value)
                       PlayTrack(f, "2024_06_03_0915_300.O.400.wav")
                       ' Within 20 s the active channel must become 2, the right one, which starts
                       ' talking after 1 s. Playback is then paused somewhere between 1 s and 9 s.
                       Assert.True(UI.Pump(20, Function() f.TraChannel = 2))
                       Assert.True(f.inPause)
                       Assert.InRange(f.MediaPlayer1.Ctlcontrols.currentPosition, 1.0, 9.0)
                       Assert.Equal(Color.GreenYellow, dictate.RC.BackColor)
                       dictate.ButPlay.PerformClick()
                       Assert.False(f.inPause)
                   Finally
                       f.EE.PerformClick()
                       If dictate.Visible Then dictate.Close()
                       restore()
                   End Try
                   ' Checked after the Finally: once Dictate is closed, transcription mode is off
                   ' and TransSW is hidden again.
                   Assert.False(f.Abschreib Or f.TransSW.Visible)
               End Sub)
    End Sub

    ' ---- helpers ----

    ''' <summary>The main window, once its playlist timer has made its first tick (which plays a
    ''' pending remote track, playRemote, from the shared folder).</summary>
    Private Shared Function Started() As ixbeDex.Form1
        Dim f = UI.Main()
        ' Fails if playRemote has not cleared within 10 s, so a pending remote track has been
        ' dealt with before any test acts on the window.
        Assert.True(UI.Pump(10, Function() Not f.playRemote))
        Return f
    End Function

    Private Shared Function NewFolder(name As String) As String
        Dim dir As String = Path.Combine(Folder, name)
        ' Deletes recursively, so every test starts from an empty folder and leftovers from an
        ' earlier run cannot show up in a listing.
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>A 16-bit PCM WAV at 8 kHz.</summary>
    Private Shared Function Wave(channels As Short, data As Byte()) As Byte()
        ' 44-byte header. The RIFF size is 36 + data, followed by a 16-byte PCM fmt chunk. Byte
        ' rate 16000 × channels is 8000 Hz × 2 bytes × channels, and block align is 2 × channels;
        ' for stereo that gives 32000 and 4.
        Dim head As New List(Of Byte)(Encoding.ASCII.GetBytes("RIFF"))
        head.AddRange(BitConverter.GetBytes(36 + data.Length)) : head.AddRange(Encoding.ASCII.GetBytes("WAVEfmt "))
        head.AddRange(BitConverter.GetBytes(16)) : head.AddRange(BitConverter.GetBytes(1S)) : head.AddRange(BitConverter.GetBytes(channels))
        head.AddRange(BitConverter.GetBytes(8000)) : head.AddRange(BitConverter.GetBytes(16000 * channels))
        head.AddRange(BitConverter.GetBytes(CShort(2 * channels))) : head.AddRange(BitConverter.GetBytes(16S))
        head.AddRange(Encoding.ASCII.GetBytes("data")) : head.AddRange(BitConverter.GetBytes(data.Length))
        Return head.Concat(data).ToArray()
    End Function

    ''' <summary>The file format MitUserschl reads: base64 of IV and AES of the UTF-8 text, keyed by
    ''' the MD5 of "LTo" &amp; key &amp; "x14".</summary>
    Private Shared Function UserKeyEncrypt(text As String, key As String) As String
        ' RijndaelManaged defaults to a 128-bit block, CBC mode and PKCS7 padding. The 16-byte MD5
        ' hash makes an AES-128 key.
        Using aes As New RijndaelManaged(), md5 As New MD5CryptoServiceProvider()
            aes.Key = md5.ComputeHash(Encoding.UTF8.GetBytes("LTo" & key & "x14"))
            ' The IV bytes 1 to 16 are placed at the front of the output, so a reader takes the IV
            ' from the first 16 decoded bytes.
            aes.IV = Enumerable.Range(1, 16).Select(Function(k) CByte(k)).ToArray()
            ' Characters beyond ASCII take several UTF-8 bytes. For the byte-exact check in the
            ' encrypted test to pass, the text must be decoded as UTF-8 and then turned back with
            ' code page 1252.
            Dim data As Byte() = Encoding.UTF8.GetBytes(text)
            Return Convert.ToBase64String(aes.IV.Concat(aes.CreateEncryptor().TransformFinalBlock(data, 0, data.Length)).ToArray())
        End Using
    End Function

    ''' <summary>Raises a control's event as the user's action does (a Label's click, a slider's
    ''' scroll, a menu's item click), where no PerformClick raises it.</summary>
    Private Shared Sub Raise(c As Control, method As String, Optional e As EventArgs = Nothing)
        ' Picks the first non-public instance method with that name and a single parameter. First
        ' throws if no such method exists.
        Dim m = c.GetType().GetMethods(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).First(Function(x) x.Name = method AndAlso x.GetParameters().Length = 1)
        ' A missing e is replaced by EventArgs.Empty, which suits OnClick-style handlers.
        m.Invoke(c, {If(e, EventArgs.Empty)})
    End Sub

    Private Shared Function Listed(f As ixbeDex.Form1) As String()
        Return f.MainLog.Items.Cast(Of Object).Select(Function(o) o.ToString()).ToArray()
    End Function

    ''' <summary>The recording store as the settings give it (Konfig's store path, StoreRoot);
    ''' gives back what puts the former store back.</summary>
    Private Shared Function UseStore(f As ixbeDex.Form1, store As String) As Action
        Dim konfig = ixbeDex.My.MyProject.Forms.Konfig
        ' Keeps both Konfig's path box and the window's StoreRoot, so the returned action can
        ' restore both together.
        Dim former As String() = {konfig.PlStorePath.Text, f.StoreRoot}
        konfig.PlStorePath.Text = store
        f.StoreRoot = store
        Return Sub()
                   konfig.PlStorePath.Text = former(0)
                   f.StoreRoot = former(1)
               End Sub
    End Function

    ''' <summary>Lists one recording and presses Play, as the remote-control TRAC command does.</summary>
    Private Shared Sub PlayTrack(f As ixbeDex.Form1, name As String)
        f.EE.PerformClick()
        ' BrowseTrack lists the named recording, so Play starts exactly that one.
        f.BrowseTrack(name)
        f.ButPlay.PerformClick()
    End Sub

    ''' <summary>Plain-player mode on a folder, as BrowseFolder leaves it (path with a closing "\").</summary>
    Private Shared Sub EnterPlainPlayer(f As ixbeDex.Form1, dir As String)
        ' The setting is stored in formerNormAudio for LeavePlainPlayer. A second Enter without a
        ' Leave in between would overwrite it.
        formerNormAudio = ixbeDex.My.MyProject.Forms.Konfig.NormAudio.Checked
        ixbeDex.My.MyProject.Forms.Konfig.NormAudio.Checked = True
        ixbeDex.My.MyProject.Forms.Konfig.AutoArrange()
        ' Uses a trailing backslash, so the tests can expect URLs of the form BrowseDir.Text &
        ' file name.
        f.BrowseDir.Text = dir & "\"
        ' JustPlay toggles the mode, so the assertion confirms the click turned it on rather than
        ' off.
        f.JustPlay.PerformClick()
        Assert.True(f.JustPlayer)
    End Sub

    Private Shared Sub LeavePlainPlayer(f As ixbeDex.Form1)
        f.EE.PerformClick()
        ' Returns the listing to audio files, undoing a PcapButt click.
        Raise(f.WavButt, "OnClick")
        ' Clicked only while the mode is still on, since another click would turn it back on.
        If f.JustPlayer Then f.JustPlay.PerformClick()
        ixbeDex.My.MyProject.Forms.Konfig.NormAudio.Checked = formerNormAudio
        ixbeDex.My.MyProject.Forms.Konfig.AutoArrange()
    End Sub
    ''' <summary>
    ''' Shared by EnterPlainPlayer and LeavePlainPlayer, and only meaningful between one such pair
    ''' of calls.
    ''' </summary>
    Private Shared formerNormAudio As Boolean
End Class
