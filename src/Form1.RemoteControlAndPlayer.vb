' Accepts remote-control commands over TCP and drives the playback display of the embedded media
' player. IPadapter reads the local IPv4 address and the port from the settings form.
' RCListenToNewConnection listens on them and hands each command it extracts to SetItems;
' CloseAdapter stops the listener, which ends that listen loop. While the player is in the playing
' state, PlayStateChange keeps Timer1 running, and its ticks enforce the A-B loop, draw three
' level meters and a balance bar, switch channels in transcription mode, and update the elapsed,
' remaining and offset clocks. StopPlayer and PressPause reset or hold that state, and most errors
' are appended to the system log file through Meldung.
Imports System.Net
Imports System.Net.Sockets
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Serverteil RC"

    ''' <summary>
    ''' Returns at once when no port is set (RCportN is 0) or when the listener cannot be opened.
    ''' Otherwise it serves one client at a time until AcceptTcpClient throws, as it does once
    ''' CloseAdapter stops RCserver. AcceptTcpClient blocks the calling thread while it waits for a
    ''' client.
    ''' </summary>
    Public Sub RCListenToNewConnection()
        If RCportN = 0 Then Exit Sub  ' no data
        Try
            Dim port As Integer = RCportN
            Dim ipString As String
            ' An empty own address, which IPadapter leaves when no IPv4 address was found, falls
            ' back to loopback. LocalHost overrides any address, so that only connections from
            ' this machine are accepted.
            If MyOwnIPaddr <> "" Then ipString = MyOwnIPaddr Else ipString = "127.0.0.1"

            If LocalHost Then
                ipString = "127.0.0.1"
            End If
            ' IPAddress.Parse throws on a malformed address, and the catch below then logs it.
            Dim ipAddr As IPAddress = IPAddress.Parse(ipString)
            RCserver = New TcpListener(ipAddr, port)
            ' ExclusiveAddressUse stops another socket from binding the same address and port
            ' while this listener holds them.
            RCserver.ExclusiveAddressUse = True
            RCserver.Start()
        Catch ex As Exception
            If Err.Number <> 0 Then
                Meldung("Error " & Err.Number.ToString & " in opening remote control port " & RCportN.ToString, True)
            End If
            ' A bad address or a busy port leaves remote control off.
            Exit Sub
        End Try

        Dim serverLock As Object = New Object
        Dim tryToListenForNewConnection As Boolean = True

        SyncLock serverLock
            Do 'Schleifen-Beginn
                Try
                    If tryToListenForNewConnection Then
                        ' Each accepted client replaces RCclient. The inner loop reads it line by
                        ' line, so a further connection waits in the queue until this client is
                        ' closed.
                        RCclient = RCserver.AcceptTcpClient()
                        Dim conn As New Connection
                        conn.xstream = RCclient.GetStream() 'Port mit Verbindung
                        conn.xstreamr = New StreamReader(conn.xstream) 'Streamreader instanzieren
                        conn.xStartupTCP = True 'Verbindungsstatus auf aktiv

                        Do
                            Try
                                Dim InpMessage As String
                                Dim j As Integer
                                Dim Zeile As String

                                InpMessage = ""
                                ' ReadLine returns Nothing at end of stream, and UCase turns that
                                ' into an empty string, which the Else branch treats as the end of
                                ' the request. Zeile keeps the case the line was sent in, for the
                                ' track name below.
                                Zeile = conn.xstreamr.ReadLine
                                InpMessage = UCase(Zeile) 'Text in A-Z groß schreiben
                                If InpMessage <> "" Then
                                    If InStr(InpMessage, "IPL") > 0 Then 'Test in InpMessage auf Vorhanden sein von IPL=
                                        ' The command is the text between IPL and the next space,
                                        ' taken from at most 225 characters. Example: GET /IPLPLAY
                                        ' HTTP/1.1 becomes IPLPLAY HTTP/1.1, the space is at
                                        ' position 8, and Mid from 4 for 4 characters yields PLAY.
                                        InpMessage = Mid(InpMessage, InStr(InpMessage, "IPL"), 225)
                                        j = InStr(InpMessage, " ")
                                        If j > 0 Then
                                            ' For a track, the name is recut from Zeile. In
                                            ' IPLTRACSONG.MP3 X the space is at 16, so 8
                                            ' characters starting seven past the position of IPL
                                            ' give SONG.MP3 in its sent case.
                                            InpMessage = Mid(InpMessage, 4, j - 4)
                                            ' The track keeps the case it was sent in, as file
                                            ' names are case-sensitive here.
                                            If Mid(InpMessage, 1, 4) = "TRAC" Then InpMessage = "TRAC" & Mid(Zeile, InStr(UCase(Zeile), "IPL") + 7, j - 8)
                                            ' A command equal to the previous one is dropped and
                                            ' clears LastMessage. The same command sent twice in a
                                            ' row therefore runs once, and a third repeat runs
                                            ' again.
                                            If LastMessage = InpMessage Then LastMessage = "" Else SetItems(InpMessage) : LastMessage = InpMessage
                                        End If
                                    End If
                                    ' A Connection: close or keep-alive header ends this client,
                                    ' and control returns to AcceptTcpClient for the next one.
                                    If InStr(InpMessage, "CONNECTION: CLOSE") > 0 Or InStr(InpMessage, "KEEP-ALIVE") > 0 Then
                                        conn.xstreamr.DiscardBufferedData()
                                        conn.xstreamr.Close()
                                        conn.xstreamr.Dispose()
                                        conn.xstream.Close()
                                        conn.xstream.Dispose()
                                        RCclient.Close()
                                        InpMessage = ""
                                        Exit Do
                                    End If
                                Else
                                    ' An empty line or end of stream closes this client and
                                    ' forgets LastMessage, so the next client may repeat the last
                                    ' command. The loop does not exit here; the next ReadLine on
                                    ' the closed reader throws, and the catch below leaves the
                                    ' loop.
                                    conn.xstreamr.DiscardBufferedData()
                                    conn.xstreamr.Close()
                                    conn.xstreamr.Dispose()
                                    conn.xstream.Close()
                                    conn.xstream.Dispose()
                                    RCclient.Close()
                                    LastMessage = ""
                                End If
                            Catch ex As Exception
                                RCclient.Close()
                                Exit Do
                            End Try

                        Loop
                    End If
                Catch ex As Exception
                    ' Reaching here means accepting or setting up a client failed, which ends
                    ' listening for good; listening again needs a new call.
                    tryToListenForNewConnection = False
                    Exit Do
                End Try
            Loop
        End SyncLock
    End Sub

#End Region

#Region "Einstellung TCP"

    ''' <summary>
    ''' Stores the machine's first IPv4 address and the configured port in MyOwnIPaddr and RCportN.
    ''' RCListenToNewConnection reads both, so this has to run before it for the listener to start.
    ''' </summary>
    Private Sub IPadapter()
        Try
            Dim MyIP As String = ""
            ' Find returns Nothing when no IPv4 address exists, and the ?. then makes MyIP
            ' Nothing, which VB compares as equal to an empty string.
            MyIP = Dns.GetHostEntry(Dns.GetHostName()).AddressList.ToList().Find(Function(ip) ip.AddressFamily = AddressFamily.InterNetwork)?.ToString

            If MyIP = "" Then
                Konfig.OwnTCP.Text = "-"
            Else
                Konfig.OwnTCP.Text = MyIP
            End If
            MyOwnIPaddr = MyIP
            ' Val gives 0 for empty or non-numeric text, which leaves remote control off. A
            ' nonzero port shows LabRC.
            RCportN = Val(Konfig.RCport.Text)
            If RCportN <> 0 Then
                RCjustOne = True
                LabRC.Visible = True
            End If

        Catch ex As Exception
            If Err.Number <> 0 Then
                ' Writes straight to the log under file number 99 rather than going through
                ' Meldung.
                FileOpen(99, Pfad + "iPlay_Sys_Log.txt", OpenMode.Append, OpenAccess.ReadWrite)
                PrintLine(99, Now & " Warning:" & Str(Err.Number) & " <error in IP adapter")
                FileClose(99)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Stopping RCserver makes a waiting AcceptTcpClient throw, which ends the loop in
    ''' RCListenToNewConnection. On Error Resume Next ignores failures here, such as a listener or
    ''' client that was never created.
    ''' </summary>
    Private Sub CloseAdapter()
        On Error Resume Next
        Dim n As Integer
        For n = 1 To list.Count
            RCclient.Close()
        Next
        RCserver.Stop()

    End Sub

#End Region

#Region "Timer"

    ''' <summary>
    ''' PlayStateChange enables this timer when playback starts and disables it on stop, pause and
    ''' unlisted states. Any exception skips the rest of the tick and is logged via Meldung.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' Check Loop active / End of loop
        Try
            ' AussVon and AussBis bound the A-B loop. When AussVon is below AussBis, reaching
            ' AussBis jumps back to AussVon. Otherwise the range wraps around instead: with
            ' AussVon 50 and AussBis 10, a position of 20 jumps to 50, skipping the gap between 10
            ' and 50.
            If DoAussLoop Then
                If AussVon < AussBis Then
                    If RecPosition2.Value >= AussBis Then
                        ' With DoAllLoop, the next of the four snap slots (SnapPointer 0 to 3,
                        ' wrapping) is tried through SwitchAussL until one gives AussVon below
                        ' AussBis. The counter stops this after four tries, leaving whatever
                        ' values the last try set.
                        If DoAllLoop Then
                            AussVon = 0
                            AussBis = 0
                            Dim x As Integer = 0
                            Do
                                SnapPointer += 1
                                If SnapPointer > 3 Then SnapPointer = 0
                                DoAussLoop = False
                                SwitchAussL()
                                If AussVon < AussBis Then Exit Do
                                x += 1
                                If x > 3 Then Exit Do
                            Loop
                        End If

                        RecPosition2.Value = AussVon
                        Slidepos()
                        SnapLed()
                    End If
                Else
                    If RecPosition2.Value > AussBis And RecPosition2.Value < AussVon Then
                        RecPosition2.Value = AussVon
                        Slidepos()
                    End If
                End If
            End If
            ' Peak values run from 0 to 1 and become integer percentages: master in Lev1, channel
            ' 0 in Lev2 and channel 1 in Lev3. The balance and transcription code below treats
            ' Lev2 as left and Lev3 as right.
            Lev1 = Int(device.AudioMeterInformation.MasterPeakValue * 100)
            Lev2 = Int(device.AudioMeterInformation.GetChannelsPeakValue()(0) * 100)
            Lev3 = Int(device.AudioMeterInformation.GetChannelsPeakValue()(1) * 100)
            If Lev1 < 0 Then Lev1 = 0
            If Lev2 < 0 Then Lev2 = 0
            If Lev3 < 0 Then Lev3 = 0
            ' Unless inT1 is set, the shown level falls by one percent per tick. Dcnt1 at 80 with
            ' a new level of 20 shows 79, then 78, while any higher level takes over at once.
            ' Dcnt2 and Dcnt3 work the same way.
            If Not inT1 Then
                If Dcnt1 <= Lev1 Then
                    Dcnt1 = Lev1
                Else
                    Dcnt1 -= 1
                    Lev1 = Dcnt1
                End If
            End If
            If Not inT2 Then
                If Dcnt2 <= Lev2 Then
                    Dcnt2 = Lev2
                Else
                    Dcnt2 -= 1
                    Lev2 = Dcnt2
                End If
            End If
            If Not inT3 Then
                If Dcnt3 <= Lev3 Then
                    Dcnt3 = Lev3
                Else
                    Dcnt3 -= 1
                    Lev3 = Dcnt3
                End If
            End If


            ' Percentages become pixel heights, doubled, or quadrupled with PegelMalZwei. So 50
            ' percent is 100 or 200 pixels before the clamp to MyOffset.
            If PegelMalZwei Then
                ALev1 = Lev1 * 4
                ALev2 = Lev2 * 4
                ALev3 = Lev3 * 4
            Else
                ALev1 = Lev1 * 2
                ALev2 = Lev2 * 2
                ALev3 = Lev3 * 2
            End If

            ' Vlc1 counts down each tick. Once it drops below zero, the column above the last bar
            ' top (Hblack1) is cleared up to the top of the meter.
            Vlc1 -= 1
            If Vlc1 < 0 Then
                Vlc1 = 0
                VG1.DrawLine(C1Pen, 6, MyOffset - Hblack1, 6, 0)
            End If


            If ALev1 > MyOffset Then ALev1 = MyOffset

            ' On the first tick after play, pause or stop, all three targets are forced to 0, so a
            ' bar still standing from before is erased down from HPeak.
            If T1FirstLoop Then
                T1FirstLoop = False
                ALev1 = 0
                ALev2 = 0
                ALev3 = 0
            End If

            ' Drawing happens only when the height differs from HPeak1. Y grows downward, so
            ' MyOffset minus a height is the bar top. A rise paints Vpen from the old top to the
            ' new one; above 197 pixels it paints Vpen up to y 100 and Rpen from there to the top.
            ' A fall paints the clear pen from just below the old top down to the new one.
            If ALev1 <> HPeak1 Then

                If ALev1 > HPeak1 Then
                    If ALev1 > 197 Then
                        VG1.DrawLine(Vpen, 6, MyOffset, 6, 100)
                        VG1.DrawLine(Rpen, 6, 100, 6, MyOffset - ALev1)
                    Else
                        If ALev1 > 197 Then
                            If Not PegelMalZwei Then
                                VG1.DrawLine(Rpen, 6, 0, 6, 100)
                            Else
                                VG1.DrawLine(Vpen, 6, MyOffset - HPeak1, 6, MyOffset - ALev1)
                            End If
                        Else
                            VG1.DrawLine(Vpen, 6, MyOffset - HPeak1, 6, MyOffset - ALev1)
                        End If
                    End If
                    ' Hblack1 remembers the top set by the last rise. Falls clear downward from it
                    ' without moving it, except when it is still 0.
                    Hblack1 = ALev1
                Else
                    If Hblack1 = 0 Then Hblack1 = ALev1
                    Vlc1 += 1
                    VG1.DrawLine(C1Pen, 6, MyOffset - Hblack1 + 1, 6, MyOffset - ALev1)
                    If Vlc1 = 0 Then Vlc1 = 100
                End If
                HPeak1 = ALev1
            End If

            Vlc2 -= 1
            If Vlc2 < 0 Then
                Vlc2 = 0
                VG2.DrawLine(Cpen, 6, MyOffset - Hblack2, 6, 0)
            End If
            ' A rising level adds back the decrement of this tick, so the clearing above Hblack2
            ' is put off while the level climbs.
            If ALev2 > HPeak2 Then Vlc2 += 1

            If ALev2 > MyOffset Then ALev2 = MyOffset

            If ALev2 <> HPeak2 Then
                If ALev2 > HPeak2 Then
                    If ALev2 > 197 Then
                        VG2.DrawLine(Vpen, 6, MyOffset, 6, 100)
                        VG2.DrawLine(Rpen, 6, 100, 6, MyOffset - ALev2)
                    Else
                        If ALev2 > 197 Then
                            If Not PegelMalZwei Then
                                VG2.DrawLine(Rpen, 6, 0, 6, 100)
                            Else
                                VG2.DrawLine(Vpen, 6, MyOffset - HPeak2, 6, MyOffset - ALev2)
                            End If
                        Else
                            VG2.DrawLine(Vpen, 6, MyOffset - HPeak2, 6, MyOffset - ALev2)
                        End If
                    End If
                    Hblack2 = ALev2
                Else
                    If Hblack2 = 0 Then Hblack2 = ALev2
                    VG2.DrawLine(Cpen, 6, MyOffset - Hblack2 + 1, 6, MyOffset - ALev2)
                    If Vlc2 = 0 Then Vlc2 = 100
                End If
                HPeak2 = ALev2
            End If

            ' The meter for Lev3 follows the same steps as the one for Lev2.
            Vlc3 -= 1
            If Vlc3 < 0 Then
                Vlc3 = 0
                VG3.DrawLine(Cpen, 6, MyOffset - Hblack3, 6, 0)
            End If


            If ALev3 > HPeak3 Then Vlc3 += 1

            If ALev3 > MyOffset Then ALev3 = MyOffset

            If ALev3 <> HPeak3 Then
                If ALev3 > HPeak3 Then
                    If ALev3 > 197 Then
                        VG3.DrawLine(Vpen, 6, MyOffset, 6, 100)
                        VG3.DrawLine(Rpen, 6, 100, 6, MyOffset - ALev3)
                    Else
                        If ALev3 > 197 Then
                            If Not PegelMalZwei Then
                                VG3.DrawLine(Rpen, 6, 0, 6, 100)
                            Else
                                VG3.DrawLine(Vpen, 6, MyOffset - HPeak3, 6, MyOffset - ALev3)
                            End If
                        Else
                            VG3.DrawLine(Vpen, 6, MyOffset - HPeak3, 6, MyOffset - ALev3)
                        End If
                    End If
                    Hblack3 = ALev3
                Else
                    If Hblack3 = 0 Then Hblack3 = ALev3
                    VG3.DrawLine(Cpen, 6, MyOffset - Hblack3 + 1, 6, MyOffset - ALev3)
                    If Vlc3 = 0 Then Vlc3 = 100
                End If
                HPeak3 = ALev3
            End If

            ' The left-minus-right difference goes to one side's bar, and the other side is
            ' zeroed. Lev2 60 and Lev3 45 give DelLeft 15 and DelRight 0.
            LevX = Lev2 - Lev3
            If LevX > 0 Then
                DelLeft.Value = LevX
                DelRight.Value = 0
            Else
                DelRight.Value = LevX * -1
                DelLeft.Value = 0
            End If

            Playcnt = MediaPlayer1.Ctlcontrols.currentPosition

            ' In transcription mode, state 0 picks the louder channel. In states 1 and 2, once the
            ' other channel rises above the TransSW threshold while the current one is below 10
            ' percent, the state flips and playback pauses. With TransSW at 30 in state 1, Lev3 at
            ' 40 and Lev2 at 5 switch to state 2 and pause.
            If Abschreib Then
                Select Case TraChannel
                    Case Is = 0
                        If Lev2 > Lev3 Then
                            TraChannel = 1
                            Dictate.LC.BackColor = Color.GreenYellow
                        Else
                            TraChannel = 2
                            Dictate.RC.BackColor = Color.GreenYellow
                        End If
                    Case Is = 1
                        If Lev3 > TransSW.Value Then
                            If Lev2 < 10 Then
                                TraChannel = 2
                                PressPause()
                                Dictate.RC.BackColor = Color.GreenYellow
                                Dictate.LC.BackColor = Color.Gray
                            End If
                        End If
                    Case Is = 2
                        If Lev2 > TransSW.Value Then
                            If Lev3 < 10 Then
                                TraChannel = 1
                                PressPause()
                                Dictate.LC.BackColor = Color.GreenYellow
                                Dictate.RC.BackColor = Color.Gray
                            End If
                        End If
                End Select
            End If

            RecPosition2.Value = Playcnt

            PlayRest = TrackDuration - Playcnt

            Dictate.TrackBar2.Value = RecPosition2.Value

            ' Tenths for the elapsed clock come from the fraction of Playcnt, and the remaining
            ' clock uses their complement. Playcnt 83.4 gives PlayUhun 4 and PlayDhun 6, so
            ' elapsed reads 0:01:23.4 and, with TrackDuration 200, remaining reads 0:01:56.6. From
            ' 32000 seconds on, both digits are 0.
            Playsec = Int(Playcnt)
            If Playcnt < 32000 Then
                Playsec = Int(Playcnt)
                PlayUhun = Int((Playcnt - Playsec) * 10)
                PlayDhun = Int(10 - PlayUhun)
                If PlayDhun = 10 Then PlayDhun = 0
            Else
                PlayUhun = 0
                PlayDhun = 0
            End If
            Playhour = Int(Playcnt / 3600)
            PlayMin = Int((Playcnt / 60)) - (60 * Playhour)
            Playsec = Int(Playcnt - (3600 * Playhour) - (60 * PlayMin))
            NPlus.Text = Playhour.ToString("0") & ":" & PlayMin.ToString("00") & ":" & Playsec.ToString("00") & "." & PlayUhun.ToString("0")

            If PlayRest >= 0 Then
                Playhour = Int(PlayRest / 3600)
                PlayMin = Int((PlayRest / 60)) - (60 * Playhour)
                Playsec = Int(PlayRest - (3600 * Playhour) - (60 * PlayMin))
                Nminus.Text = Playhour.ToString("0") & ":" & PlayMin.ToString("00") & ":" & Playsec.ToString("00") & "." & PlayDhun.ToString("0")
            End If

            ' A nonzero TrackTime is added to the position as an offset in seconds and shown with
            ' two-digit hours. TrackTime 36000 with Playcnt 83.4 reads 10:01:23.4; hours are not
            ' wrapped at 24.
            If TrackTime <> 0 Then
                StoricDummy = TrackTime + Playcnt
                Playhour = Int(StoricDummy / 3600)
                PlayMin = Int((StoricDummy / 60)) - (60 * Playhour)
                Playsec = Int(StoricDummy - (3600 * Playhour) - (60 * PlayMin))
                Nstoric.Text = Playhour.ToString("00") & ":" & PlayMin.ToString("00") & ":" & Playsec.ToString("00") & "." & PlayUhun.ToString("0")
            Else
                Nstoric.Text = ""
            End If

        Catch ex As Exception
            Meldung("Error in Media Player " & Str(Err.Number), True)
        End Try

    End Sub

#End Region

#Region "Player"

    ''' <summary>
    ''' Timer1 runs only from the playing state on. Stop, pause and unlisted states disable it and
    ''' set T1FirstLoop, so that the meters restart from zero.
    ''' </summary>
    Private Sub MediaPlayer1_PlayStateChange(sender As Object, e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles MediaPlayer1.PlayStateChange
        Try
            Select Case e.newState
                Case WMPLib.WMPPlayState.wmppsStopped
                    Timer1.Enabled = False
                    T1FirstLoop = True
                    ' A stop that PressStop did not cause, with Looping1 tagged 1, only clears
                    ' ActualClip and leaves the controls as they are. Every other stop goes
                    ' through StopPlayer.
                    If Not PlayerManualStop And Looping1.Tag = "1" Then
                        ActualClip = ""
                    Else
                        StopPlayer()
                        Timer1.Enabled = False
                        T1FirstLoop = True
                    End If

                Case WMPLib.WMPPlayState.wmppsPlaying

                    SysStatus.Text = ""
                    inPlay = True

                    ' PlayerStart marks the first playing event after a start. The duration-based
                    ' setup runs once and then clears the flag, so later playing events, such as
                    ' after a pause, skip it unless PlayerStart is set again.
                    If PlayerStart Then

                        GLButPlay.Visible = False
                        GL2ButPlay.Visible = True
                        If MuteSwitch Then MediaPlayer1.settings.mute = True


                        TrackDuration = MediaPlayer1.currentMedia.duration
                        Playcnt = TrackDuration
                        Playhour = Int(Playcnt / 3600)
                        PlayMin = Int((Playcnt / 60)) - (60 * Playhour)
                        Playsec = Int(Playcnt - (3600 * Playhour) - (60 * PlayMin))
                        ' The countdown shows only minutes and seconds, with the minutes reduced
                        ' by whole hours: 3700 seconds gives 01:40.
                        LabCNTdown.Text = PlayMin.ToString("00") & ":" & Playsec.ToString("00")
                        DurLabel()

                        RecPosition2.Maximum = MediaPlayer1.currentMedia.duration
                        Dictate.TrackBar2.Maximum = RecPosition2.Maximum

                        PlayerStart = False
                        ButPlay.FlatAppearance.BorderColor = MyColorON
                        GL2ButPlay.Visible = True
                        NAussLoop.Enabled = True
                        AussB1.Enabled = True
                        AussB2.Enabled = True
                        GLswitch(False)
                    End If
                    Timer1.Enabled = True
                    T1FirstLoop = True

                Case WMPLib.WMPPlayState.wmppsPaused
                    Timer1.Enabled = False
                    T1FirstLoop = True
                    GLButPlay.Visible = True
                    GL2ButPlay.Visible = False
                    SysStatus.Text = "" ' Player pause

                Case WMPLib.WMPPlayState.wmppsMediaEnded
                    SysStatus.Text = "MediaEnded"
                    NRecPlay()

                Case WMPLib.WMPPlayState.wmppsTransitioning
                    SysStatus.Text = "Transitioning"
                Case WMPLib.WMPPlayState.wmppsReady
                    SysStatus.Text = ""
                Case Else
                    Timer1.Enabled = False
                    T1FirstLoop = True
            End Select
        Catch ex As Exception
            Meldung("Error in Player Status Chenage " & Str(Err.Number), True)
        End Try
    End Sub

    ''' <summary>
    ''' The start and end labels show TrackTime and TrackTime plus TrackDuration only when both
    ''' StoricTS and the AStoric option are on. Otherwise both are hidden, and DateLab shows only in
    ''' JustPlayer mode.
    ''' </summary>
    Private Sub DurLabel()
        If StoricTS = False Or Konfig.AStoric.Checked = False Then
            LabMinDur2.Visible = False
            LabMaxDur2.Visible = False
            If Not JustPlayer Then DateLab.Visible = False Else DateLab.Visible = True
        Else
            LabMinDur2.Visible = True
            LabMaxDur2.Visible = True
            DateLab.Visible = True
            Dim myS As Integer = TrackTime
            Dim Phour As Integer
            Dim PMin As Integer
            ' Example: TrackTime 3725 gives PMin 62 and Phour 1, then PMin 2 and myS 5, so the
            ' label reads 01:02:05.
            PMin = Int(myS / 60)
            Phour = Int((PMin) / 60)
            PMin = PMin - (60 * Phour)
            myS = myS - (60 * PMin) - (3600 * Phour)
            LabMinDur2.Tag = Phour.ToString("00") & ":" & PMin.ToString("00") & ":" & myS.ToString("00")
            ' myS is an Integer, so the sum with TrackDuration is rounded to whole seconds before
            ' it is split.
            myS = TrackTime + TrackDuration
            PMin = Int(myS / 60)
            Phour = Int((PMin) / 60)
            PMin = PMin - (60 * Phour)
            myS = myS - (60 * PMin) - (3600 * Phour)
            LabMaxDur2.Tag = Phour.ToString("00") & ":" & PMin.ToString("00") & ":" & myS.ToString("00")
            LabMinDur2.Text = LabMinDur2.Tag
            LabMaxDur2.Text = LabMaxDur2.Tag
            ' DateLab keeps only the text before its first space, so abc def becomes abc.
            If DateLab.Text <> "" Then
                If InStr(DateLab.Text, " ") > 0 Then
                    DateLab.Text = LTrim(RTrim(Mid(DateLab.Text, 1, InStr(DateLab.Text, " "))))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends Mess with a timestamp to iPlay_Sys_Log.txt under Pfad, using file number 99. Closing
    ''' 99 first frees it if it was left open, and On Error Resume Next drops a failed write without
    ''' notice.
    ''' </summary>
    Public Sub Meldung(Mess As String, type As Boolean)
        On Error Resume Next

        FileClose(99)
        FileOpen(99, Pfad + "iPlay_Sys_Log.txt", OpenMode.Append, OpenAccess.ReadWrite)
        PrintLine(99, Now & " " & Mess)
        FileClose(99)
    End Sub

    ''' <summary>
    ''' Pauses playback and sets inPause. Besides the pause key, transcription mode in Timer1_Tick
    ''' calls this when the speaking channel changes.
    ''' </summary>
    Private Sub PressPause()
        Try
            NotifyIcon1.Icon = My.Resources.PlPaus01
            NotifyIcon1.Text = "pelvovo Player" + vbCr & "Pause"
            ' The tray icon changes even with no clip loaded; only the player call is skipped.
            If OrgUrl.Text = "" Then Exit Sub
            GLButPlay.Visible = True
            MediaPlayer1.Ctlcontrols.pause()
            inPause = True
        Catch ex As Exception
            Meldung("Error " & Err.Number.ToString & " in Pause Key", True)
        End Try
    End Sub

    Private Sub ButStop_Click(sender As Object, e As EventArgs) Handles ButStop.Click
        PressStop()
    End Sub

    Private Sub ButStop_MouseHover(sender As Object, e As EventArgs) Handles ButStop.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub ButStop_MouseLeave(sender As Object, e As EventArgs) Handles ButStop.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Cursor.Current is reset as the mouse moves, so the hand cursor is set again on each move
    ''' over the button.
    ''' </summary>
    Private Sub ButStop_MouseMove(sender As Object, e As MouseEventArgs) Handles ButStop.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub

    ''' <summary>
    ''' PlayerManualStop is set before stopping, so the Stopped event the player then raises takes
    ''' the StopPlayer branch rather than the looping branch.
    ''' </summary>
    Private Sub PressStop()
        PlayerManualStop = True
        inPause = False
        inPlay = False
        StopPlayer()
    End Sub

    ''' <summary>
    ''' Resets the player and its controls to the stopped state: icons, meters, position 0 on both
    ''' track bars, PlaylistStop set, and the countdown back to the full TrackDuration in the same
    ''' minutes:seconds form used at start.
    ''' </summary>
    Private Sub StopPlayer()
        Try
            ButPlay.BackgroundImage = My.Resources.PLay3d2
            Dictate.ButPlay.BackgroundImage = My.Resources.PLay3d2
            NotifyIcon1.Icon = My.Resources.PlStop01
            NotifyIcon1.Text = "pelvovo Player" + vbCr & "Stop"
            inPlay = False
            VumeterClear()
            MediaPlayer1.Ctlcontrols.stop()
            RecPosition2.Value = 0
            Dictate.TrackBar2.Value = RecPosition2.Value
            Slidepos()
            ButPlay.FlatAppearance.BorderColor = Color.DarkGray
            GLButPlay.Visible = False
            GL2ButPlay.Visible = False
            PlaylistStop = True
            GLswitch(True)

            Playcnt = TrackDuration
            Playhour = Int(Playcnt / 3600)
            PlayMin = Int((Playcnt / 60)) - (60 * Playhour)
            Playsec = Int(Playcnt - (3600 * Playhour) - (60 * PlayMin))

            LabCNTdown.Text = PlayMin.ToString("00") & ":" & Playsec.ToString("00")
            LabCNTup.Text = "00:00"

        Catch ex As Exception
            Meldung("Error " & Err.Number.ToString & " in Press Stop", True)
        End Try
    End Sub

#End Region

#Region "Vumeter"

    ''' <summary>
    ''' Blanks all three meter columns over their full height with the clear pens and sets both
    ''' balance bars to 1.
    ''' </summary>
    Private Sub VumeterClear()

        VG1.DrawLine(C1Pen, 6, MyOffset, 6, 0)
        VG2.DrawLine(Cpen, 6, MyOffset, 6, 0)
        VG3.DrawLine(Cpen, 6, MyOffset, 6, 0)
        DelLeft.Value = 1
        DelRight.Value = 1
    End Sub

#End Region

End Class
