' Runs the form's periodic work on each PLTimer tick, in a fixed order. It first finishes a remote
' play that an earlier tick requested, then works through the remote-control commands in
' JobBuffer. Next it keeps the recorder link alive and parses recorder lines from Arbeitsbuffer,
' then looks after a second server link (the r-prefixed fields) and the iQM link with its list
' buffer. Last, it switches to the playlist slot named in RecCNT. Tick counters such as
' RecKeepAlive, rKeepAlive and iQMKeepAlive make each link act only every few ticks, and flags
' such as playRemote and the LinkOK and PingBoolean fields carry state from one tick to the next.
Imports System.Net.Sockets
Imports System.Threading
Imports System
Imports System.Media
Imports System.Drawing.Imaging
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' An early Exit Sub, taken after a remote play or when the clip in RecCNT is already playing,
    ''' skips every section below it until the next tick.
    ''' </summary>
    Private Sub PLTimer_Tick(sender As System.Object, e As System.EventArgs) Handles PLTimer.Tick

        Dim RemoteTrack As String
        Dim AktCntr As Integer

        Try

            ' playRemote is set further down, after the track file has been requested with
            ' Player:SF, so playback starts on a later tick. If OrgUrl is empty, the flag is still
            ' cleared and the tick carries on normally.
            If playRemote Then
                playRemote = False
                If OrgUrl.Text <> "" Then
                    Playlist(1) = OrgUrl.Text
                    ActualClip = Playlist(1)
                    RCSPressPl = False
                    ResourceURL = MySHD & OrgUrl.Text
                    MediaPlayer1.URL = ResourceURL
                    DurLabel()
                    ' The seek comes after the new URL is assigned, so RecPosition2 applies to the
                    ' clip that was just loaded.
                    MediaPlayer1.Ctlcontrols.currentPosition = RecPosition2.Value
                    ButPlay.FlatAppearance.BorderColor = MyColorON
                    GL2ButPlay.Visible = True
                    GLswitch(False)

                    EE.FlatAppearance.BorderColor = Color.DarkGray
                    GL2EE.Visible = False
                    NAussLoop.Enabled = True
                    AussB1.Enabled = True
                    AussB2.Enabled = True
                    PlayerManualStop = False
                    ' The buffers, the links and the RecCNT check are skipped on this tick and
                    ' handled on the next one.
                    Exit Sub
                End If
            End If


            If JobBuffer.Items.Count > 0 Then

                ' The loop repeats only while at least two entries remain after ClearItem. If
                ' ClearItem removes the head, the last entry waits for the next tick.
                Do

                    ' The known commands must match the whole entry exactly. Anything else is
                    ' tested for a TRAC prefix.
                    Select Case JobBuffer.Items.Item(0)

                        Case "PLAY"
                            ButPlay.PerformClick()
                            If Me.WindowState = FormWindowState.Minimized And Konfig.RCpopup.Checked = True Then Me.WindowState = FormWindowState.Normal

                        Case "STOP"
                            ButStop.PerformClick()
                            If Not Me.WindowState = FormWindowState.Minimized And Konfig.RCmini.Checked = True Then Me.WindowState = FormWindowState.Minimized

                        Case "EJEC"
                            EE.PerformClick()

                        ' PAUS clicks the same button as PLAY.
                        Case "PAUS"
                            ButPlay.PerformClick()

                        Case Else
                            If Mid(JobBuffer.Items.Item(0), 1, 4) = "TRAC" Then
                                RemoteTrack = Mid(JobBuffer.Items.Item(0), 5, 255)
                                ' When the third character is "_", the parts are reordered: chars
                                ' 7-10, then "_", then chars 4-6, then chars 1-2, then everything
                                ' from char 11 on. For example, "ab_cdeWXYZrest" becomes
                                ' "WXYZ_cdeabrest", which then passes the fifth-character test
                                ' below.
                                If Mid(RemoteTrack, 3, 1) = "_" Then RemoteTrack = Mid(RemoteTrack, 7, 4) & "_" + Mid(RemoteTrack, 4, 3) & Mid(RemoteTrack, 1, 2) & Mid(RemoteTrack, 11, 1000)
                                ' A track name is valid only if its fifth character is "_".
                                ' Periode takes its first seven characters, for example "WXYZ_cd".
                                If Mid(RemoteTrack, 5, 1) = "_" Then
                                    Periode = Mid(RemoteTrack, 1, 7)

                                    Dim ViewAllow As Boolean
                                    ViewAllow = False
                                    Try
                                        ' The user is read from char 16 and cut at the first ".".
                                        ' If the result contains "_", only its first character is
                                        ' dropped, so "_bob.x" becomes "bob".
                                        Dim showuser As String = Mid(RemoteTrack, 16, 100)
                                        If InStr(showuser, ".") > 0 Then showuser = Mid(showuser, 1, InStr(showuser, ".") - 1)
                                        If InStr(showuser, "_") > 0 Then showuser = Mid(showuser, 2, 100)
                                        ' When the MoreUser list is visible, the user must match
                                        ' one of its items exactly. Otherwise, an empty AFilter
                                        ' allows everyone, and a filled one allows only an exact
                                        ' match.
                                        If MoreUser.Visible = True Then
                                            For AktCntr = 0 To MoreUser.Items.Count - 1
                                                If MoreUser.Items(AktCntr) = showuser Then ViewAllow = True
                                            Next
                                        Else

                                            If AFilter.Text = "" Or AFilter.Text = showuser Then ViewAllow = True
                                        End If

                                    Catch ex As Exception
                                    End Try
                                    ' If the extraction throws, ViewAllow stays False and the
                                    ' track is refused.
                                    If ViewAllow Then

                                        EE.PerformClick()
                                        ' HTTP path: the file is requested from the server and
                                        ' playRemote is set, so the playRemote block starts
                                        ' playback on a later tick instead of here.
                                        If HttpView = True And Konfig.HttpServer.Checked = True Then
                                            SysStatus.Text = "Loading...."
                                            FileTrans = True

                                            OrgUrl.Text = RemoteTrack
                                            rSendToServer("Player:SF" & RemoteTrack)
                                            playRemote = True
                                        Else
                                            EE.PerformClick()
                                            ' Local path: play is pressed only when BrowseTrack
                                            ' leaves DirEmpty False.
                                            BrowseTrack(RemoteTrack)
                                            If DirEmpty = False Then
                                                ButPlay.PerformClick()
                                            End If
                                        End If
                                        ' Both paths mark the clip as started by remote control.
                                        PlayRC.Visible = True
                                        RCcom = True
                                    Else
                                        SysStatus.Text = "User not allowed"

                                    End If

                                Else
                                    Meldung("Invalid Track " & RemoteTrack, True)
                                    SysStatus.Text = "RC: invalid track name"

                                End If
                            Else
                                ' The message shows only the first five characters of the
                                ' unrecognised entry.
                                Meldung("RC: unknown comand " & Mid(JobBuffer.Items.Item(0), 1, 5), True)
                                SysStatus.Text = "RC: unknown comand"

                            End If


                    End Select

                    ' Every entry is cleared after it is handled, including refused or invalid
                    ' tracks.
                    Call ClearItem()

                Loop Until JobBuffer.Items.Count < 2

            End If

            ' RecKeepAlive counts ticks, and the link check runs when it passes 10, that is, on
            ' every 11th tick.
            If RecEnabled = True Then

                RecKeepAlive = RecKeepAlive + 1

                If RecKeepAlive > 10 Then
                    RecKeepAlive = 0

                    ' While the server answers, a live link gets a keepalive. A dropped link gets
                    ' a fresh TcpClient, a reconnect and the recorder password.
                    If PingBoolean = True Then

                        If LinkOK Then ' send KeepALive to Server
                            SendToServer("Player:KA")
                            RecLinkStatus = 1
                            RECtry.Visible = False
                            If RecMessage.Text <> "wrong password" Then RecMessage.Text = ""

                        Else

                            ' Once FirstLoop has been cleared, further reconnects here happen only
                            ' while AutoRecon is checked.
                            If Konfig.AutoRecon.Checked = True Or FirstLoop = True Then
                                FirstLoop = False
                                client = New TcpClient()
                                Call ServerConnect()
                                SendToServer("Player:SP" & RecorderPassword)
                            End If

                        End If

                    Else

                        ' If the server did not answer, it is re-checked only while the play
                        ' button is not in its ON colour. The recorder fields are reset to "-"
                        ' until it answers again.
                        If ButPlay.FlatAppearance.BorderColor = Color.DarkGray Then

                            Try
                                LinkOK = False
                                RECtry.Visible = True
                                RecRST.Visible = False
                                Frec.Text = "-"
                                ChinRec.Text = "-"
                                ChinTent.Text = "-"
                                Heartbeat.Text = "-"
                                If checkServer() Then
                                    PingBoolean = True
                                Else
                                    PingBoolean = False
                                End If

                            Catch ex As Exception
                            End Try

                        End If

                    End If

                End If

                ' Recorder lines are handled only while RecEnabled is True.
                Try
                    ' Stringshandeling

                    If Arbeitsbuffer.Items.Count > 0 Then

                        Dim MyIn As String

                        ' Unlike JobBuffer, this loop drains Arbeitsbuffer completely on each
                        ' tick.
                        Do

                            MyIn = Arbeitsbuffer.Items.Item(0)
                            If Not NoRecCred Then
                                Select Case Mid(MyIn, 1, 7)
                                    ' An "N" at char 8 means the password was rejected. NoRecCred
                                    ' then stops all later lines from being parsed.
                                    Case "iREC:SP"
                                        If Mid(MyIn, 8, 1) = "N" Then
                                            'wrong password
                                            RecMessage.Text = "wrong password"
                                            NoRecCred = True
                                            Frec.Text = "-"
                                            ChinRec.Text = "-"
                                            ChinTent.Text = "-"
                                            Heartbeat.Text = "-"
                                        End If

                                    ' An "N" at char 9 marks the recorder as OK. Any other value
                                    ' marks a fault, and Player:ER is sent only when going from OK
                                    ' to fault over a live link, so a lasting fault reports once.
                                    Case "iREC:00"
                                        If Mid(MyIn, 9, 1) = "N" Then
                                            If RecOK = False Then
                                                RecOK = True
                                                RecRST.Visible = False
                                            End If
                                        Else
                                            If RecOK = True Then
                                                If RecLinkStatus = 1 Then
                                                    SendToServer("Player:ER")

                                                End If

                                            End If

                                            RecOK = False
                                            RecRST.Visible = True

                                        End If
                                        ' Fixed fields are read at chars 10-12, 13-19 and 20-23.
                                        ' Val drops leading zeros, so "007" shows as "7", and text
                                        ' that is not a number shows as "0".
                                        ChinRec.Text = Val(Mid(MyIn, 10, 3)).ToString
                                        ChinTent.Text = Val(Mid(MyIn, 13, 7)).ToString
                                        Frec.Text = Val(Mid(MyIn, 20, 4)).ToString
                                        Heartbeat.Text = "OK"
                                        Hertzschlag.Enabled = True
                                        ' The flag at char 28 colours FileAct: "T" shows
                                        ' YellowGreen, anything else Gray.
                                        If Mid(MyIn, 28, 1) = "T" Then FileAct.BackColor = Color.YellowGreen Else FileAct.BackColor = Color.Gray
                                        ' The first status line after the link was down marks it
                                        ' as up, hides the retry indicator and clears the message.
                                        If Not RecLinkStatus = 1 Then
                                            RecLinkStatus = 1

                                            RECtry.Visible = False
                                            RecMessage.Text = ""
                                            If Konfig.StopRecorder.Checked = True Then ExitRecorder.Visible = True Else ExitRecorder.Visible = False

                                        End If
                                        ' 1234567890123456789012
                                        ' 112T1600012T0002700V-*

                                    Case "iREC:01"
                                        ' Up to 80 characters after the prefix become the tooltip
                                        ' for the fault indicator.
                                        ToolTip1.SetToolTip(RecRST, "Last error: " & Mid(MyIn, 8, 80))

                                    Case Else
                                        ' Any other line is dispatched by its first four
                                        ' characters. TRAC passes the whole line to PlayDatensatz,
                                        ' and unknown prefixes are dropped without a message.
                                        Select Case Mid(MyIn, 1, 4)
                                            Case "TRAC"
                                                PlayDatensatz(MyIn)
                                            Case "PLAY"
                                                ButPlay.PerformClick()
                                            Case "STOP"
                                                ButStop.PerformClick()
                                            Case "EJEC"
                                                EE.PerformClick()
                                            Case "PAUS"
                                                ButPlay.PerformClick()
                                            Case Else
                                        End Select

                                End Select
                            End If

                            ' Removal happens even while NoRecCred is set, so after a rejected
                            ' password every line is dropped unread, TRAC and PLAY included. A line
                            ' that throws is dropped in the Catch, and the next tick goes on with
                            ' the rest.
                            Arbeitsbuffer.Items.RemoveAt(0)
                        Loop Until Arbeitsbuffer.Items.Count < 1
                    End If
                Catch ex As Exception
                    If Arbeitsbuffer.Items.Count > 0 Then Arbeitsbuffer.Items.RemoveAt(0)
                End Try

            End If

            ' On the tick after rKeepAlive passes 3, the counter resets to 0, so this link is
            ' serviced every fourth tick.
            If rEnabled = True Then
                rKeepAlive = rKeepAlive + 1
                If rKeepAlive > 3 Then
                    If rKeepAlive > 5 Then
                        If checkServer() Then
                            rPingBoolean = True
                        Else
                            rPingBoolean = False
                        End If

                    End If
                    rKeepAlive = 0
                    ' Unlike the recorder link, a reconnect here sends no password and waits only
                    ' for the play button to leave its ON colour, not for AutoRecon.
                    If rPingBoolean = True Then

                        If rLinkOK Then ' send KeepALive to Server
                            rSendToServer("Player:KA")

                        Else
                            If ButPlay.FlatAppearance.BorderColor = Color.DarkGray Then
                                rclient = New TcpClient()
                                Call rServerConnect()

                            End If

                        End If

                    Else

                        If ButPlay.FlatAppearance.BorderColor = Color.DarkGray Then

                            Try
                                rLinkOK = False
                                ' A failed check leaves rLinkOK False, so no reconnect is tried
                                ' until the server answers again.
                                If checkServer() Then
                                    rPingBoolean = True
                                Else
                                    rPingBoolean = False
                                End If

                            Catch ex As Exception
                            End Try

                        End If

                    End If
                End If
            End If

            If iQMEnabled = True Then

                ' While the Tag holds an open-entry count, iQMLIst flips between DimGray and Red
                ' on every tick.
                If iQMLIst.Tag <> "" Then
                    If iQMLIst.BackColor = Color.DimGray Then iQMLIst.BackColor = Color.Red Else iQMLIst.BackColor = Color.DimGray
                End If

                iQMKeepAlive = iQMKeepAlive + 1
                ' This link is serviced every fifth tick. The keepalive pads MisC(0,0) to two
                ' digits, so "7" sends "01SendData07".
                If iQMKeepAlive > 4 Then
                    iQMKeepAlive = 0
                    If iQMPingBoolean = True Then

                        If iQMLinkOK Then ' send KeepALive to Server
                            iqmSendToServer("01SendData" & Val(MisC(0, 0)).ToString("00"))
                        Else

                            If ButPlay.FlatAppearance.BorderColor = Color.DarkGray Then
                                iQMclient = New TcpClient()
                                Call iQMConnect()
                            End If

                        End If

                    Else

                        If ButPlay.FlatAppearance.BorderColor = Color.DarkGray Then

                            Try
                                iQMLinkOK = False
                                ' Ping waits up to 500 ms. If it throws, for example on an
                                ' unusable address, iQMPingBoolean keeps its previous value.
                                If My.Computer.Network.Ping(Konfig.iSSIPadr.Text, 500) Then
                                    iQMPingBoolean = True
                                Else
                                    iQMPingBoolean = False
                                End If

                            Catch ex As Exception
                            End Try

                        End If

                    End If
                End If

                If iQMArbeitsbuffer.Items.Count > 0 Then
                    Dim MLst As Integer

                    Do

                        iQMInstring = iQMArbeitsbuffer.Items.Item(0)

                        ' On iQM:70 lines, "000" at chars 7-9 means chars 10-11 give the newest
                        ' slot number, stored in MisC(0,0). Otherwise chars 7-8 give the row, char
                        ' 9 the column and chars 10-39 the value, so "iQM:70052abc" stores "abc"
                        ' in MisC(5,2).
                        Select Case Mid(iQMInstring, 1, 6)
                            Case "iQM:70"
                                If Mid(iQMInstring, 7, 3) = "000" Then
                                    MisC(0, 0) = Mid(iQMInstring, 10, 2)
                                Else
                                    McPx = Val(Mid(iQMInstring, 7, 2))
                                    McPy = Val(Mid(iQMInstring, 9, 1))
                                    MisC(McPx, McPy) = Mid(iQMInstring, 10, 30)
                                End If
                                Dim MLCnt As Integer
                                ' The list is rebuilt only after MisC(0,0) holds a number above
                                ' zero, meaning the newest row is known.
                                MLst = MisC(0, 0)
                                If MLst > 0 Then
                                    MLCnt = 0
                                    RRliste.ListView1.Items.Clear()

                                    ' The loop walks 20 rows backwards from the newest, wrapping
                                    ' from 1 to 20. Starting at 3, it visits 3, 2, 1, 20, 19 and
                                    ' so on down to 4. Rows with column 1 filled and column 3
                                    ' empty are counted as open.
                                    For McCnt = 1 To 20

                                        MCIFields(0) = ""
                                        MCIFields(1) = ""
                                        MCIFields(2) = ""
                                        MCIFields(3) = ""

                                        If MisC(MLst, 1) <> "" Then MCIFields(0) = MisC(MLst, 1)
                                        If MisC(MLst, 2) <> "" Then MCIFields(1) = MisC(MLst, 2)
                                        If MisC(MLst, 3) <> "" Then MCIFields(2) = MisC(MLst, 3)
                                        If MisC(MLst, 4) <> "" Then MCIFields(3) = MisC(MLst, 4)
                                        If MCIFields(2) = "" And Not MCIFields(0) = "" Then MLCnt = MLCnt + 1

                                        MCI = New ListViewItem(MCIFields)
                                        RRliste.ListView1.Items.Add(MCI)

                                        MLst = MLst - 1
                                        If MLst = 0 Then MLst = 20 ' Müssen noch mal nach oben
                                    Next


                                    ' DoMCRef is set when the open count changes. It is acted on
                                    ' once after the buffer is drained.
                                    If Val(iQMablist.Text) <> MLCnt Then DoMCRef = True
                                    iQMablist.Text = MLCnt.ToString("00")
                                    ' The statements after the colon belong to the Else. With no
                                    ' open entries the Tag is cleared, and a Red list is set back
                                    ' to DimGray so the blinking stops on gray.
                                    If MLCnt > 0 Then iQMLIst.Tag = iQMablist.Text Else iQMLIst.Tag = "" : If iQMLIst.BackColor = Color.Red Then iQMLIst.BackColor = Color.DimGray
                                End If

                        End Select

                        iQMArbeitsbuffer.Items.RemoveAt(0)

                    Loop Until iQMArbeitsbuffer.Items.Count < 1

                    ' The flag is cleared even when the LED is not GreenYellow, so that change
                    ' does not trigger RRLs later.
                    If DoMCRef = True Then
                        DoMCRef = False
                        If iQMlistLed.BackColor = Color.GreenYellow Then
                            Call RRLs()
                        End If
                    End If

                End If

            End If


            Dim Clipnum As Integer
            ' A RecCNT of 0, or text Val reads as 0, means no slot switch.
            Clipnum = Val(RecCNT.Text)


            If Clipnum <> 0 Then

                ' If the slot already holds the current clip, nothing needs restarting.
                If ActualClip = Playlist(Clipnum) Then Exit Sub
                ' The timer is off while the player stops, the beep plays and the new clip starts.
                ' The Catch turns it back on if any of these throws.
                PLTimer.Enabled = False

                Call StopPlayer()

                If BeepButt.ForeColor = MyColorON Then
                    ' The beep plays only when beeps are on and the player is not muted.
                    ' WaitToComplete holds the tick until the sound ends, before the new clip
                    ' starts.
                    If Not MediaPlayer1.settings.mute Then My.Computer.Audio.Play(My.Resources.Tbeep, AudioPlayMode.WaitToComplete)
                End If

                ActualClip = Playlist(Clipnum)
                OrgUrl.Text = ActualClip

                Call StarteWiedergabe()
                PLTimer.Enabled = True

            End If

        Catch ex As Exception
            ' After any failure the timer is re-enabled and the cursor, status text and FileTrans
            ' are reset, so a failed remote load does not stay stuck on "Loading....".
            Me.Meldung("Error " & Err.Number.ToString & " in 1000ms timer event", True)
            PLTimer.Enabled = True
            Me.Cursor = Cursors.Default
            SysStatus.Text = ""
            FileTrans = False

        End Try

    End Sub

End Class
