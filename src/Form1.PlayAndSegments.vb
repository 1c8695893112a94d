' Starts playback of the selected clip in the embedded Windows Media Player control and handles
' the controls around it: stereo balance, A–B loop segments, and switching between the record list
' and a simpler folder-playback mode. SnapPointer picks one of four segment slots. Each slot
' stores its start and end in seconds in the Tag of an Auss*A/Auss*B control, and the Text of that
' control shows the same value as mm:ss. Segment actions must follow this order: AussB1 sets the
' start, AussB2 sets the end (only after a start exists), stellAussDa redraws the slot, and
' SwitchAussL copies both values into AussVon/AussBis and seeks to the start. JustPlay_Click flips
' JustPlayer, and then JustSwitch rearranges the visible controls.
Imports CoreAudioApi
Imports WMPLib

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Plays ActualClip from the current slider position: it updates the tray icon, hands the clip
    ''' to StarteWiedergabe through OrgUrl, updates the buttons, and only then starts the player.
    ''' </summary>
    Private Sub PressPlay()

        Try
            NotifyIcon1.Icon = My.Resources.PlPlay01
            NotifyIcon1.Text = "pelvovo Player" + vbCr + "Play"

            ' RCSPressPl blocks re-entry while a start is in progress; every exit after it is set
            ' to True clears it again, including the error path.
            If RCSPressPl Then Exit Sub
            If ActualClip = "" Then Exit Sub
            ' A minimized window is restored only when the popup option in Konfig is checked.
            If Me.WindowState = FormWindowState.Minimized And Konfig.RCpopup.Checked Then Me.WindowState = FormWindowState.Normal
            RCSPressPl = True
            inPause = False
            inPlay = True

            ' If the directory is empty, the method stops here, after the play flags are already
            ' set but before any player or button changes.
            If DirEmpty Then RCSPressPl = False : Exit Sub

            ' Refreshes the default multimedia render endpoint each time, so playback follows the
            ' device that is currently the default.
            device = MMDeviceEnumerator.GetDefaultAudioEndpoint(DataFlow.Render, Role.Multimedia)

            SperreSuche()
            ' The callers set ActualClip to the playlist entry to play.
            OrgUrl.Text = ActualClip
            StarteWiedergabe()
            RCSPressPl = False
            ' If OrgUrl.Text is empty after StarteWiedergabe returns, nothing was loaded, so the
            ' method stops before seeking or changing the buttons.
            If OrgUrl.Text = "" Then RCSPressPl = False : Exit Sub
            DurLabel()

            ' Seeks the player to the slider value, so playback resumes where the position slider
            ' points, for example at a segment start set by PosAusSnap.
            MediaPlayer1.Ctlcontrols.currentPosition = RecPosition2.Value
            ButPlay.FlatAppearance.BorderColor = MyColorON : GL2ButPlay.Visible = True
            GLswitch(False)
            EE.FlatAppearance.BorderColor = Color.DarkGray : GL2EE.Visible = False
            NAussLoop.Enabled = True
            AussB1.Enabled = True
            AussB2.Enabled = True

            PlayerManualStop = False

            MediaPlayer1.Ctlcontrols.play()
            ' Mute is applied after play() is called, so a muted session stays muted for the new
            ' clip.
            If MuteSwitch Then MediaPlayer1.settings.mute = True

            RCSPressPl = False

            Setinfo(True)


        Catch ex As Exception
            ' Err.Number is used for the message, which shows only the error number, not the
            ' exception text.
            Meldung("Error " + Err.Number.ToString + " in Press Play", True)
            RCSPressPl = False
        End Try


    End Sub


    ''' <summary>
    ''' Shows the connect message and sets RecKeepAlive to 10, then starts a connection round only
    ''' if none is running (FirstLoop) and a successful ping is pending (PingBoolean).
    ''' </summary>
    Private Sub RECtry_Click(sender As Object, e As EventArgs) Handles RECtry.Click

        RecMessage.Text = "try to connect"

        RecKeepAlive = 10
        If FirstLoop = True Then Exit Sub
        If PingBoolean = False Then Exit Sub
        ' Clearing PingBoolean and setting FirstLoop means repeated clicks do nothing until both
        ' flags are reset elsewhere.
        LinkOK = True
        PingBoolean = False
        FirstLoop = True

    End Sub

    Private Sub RecRST_Click(sender As Object, e As EventArgs) Handles RecRST.Click

        ' The reset command "Player:AR" is sent only when RecOK is set and RecLinkStatus is 1;
        ' otherwise the click has no effect.
        If RecOK And RecLinkStatus = 1 Then SendToServer("Player:AR")


    End Sub

    ''' <summary>
    ''' Forwards to ButPlay through PerformClick, so the same Click handler and its checks run as
    ''' for a direct button press.
    ''' </summary>
    Private Sub Abspielen_Click(sender As Object, e As EventArgs)
        ButPlay.PerformClick()
    End Sub

    Private Sub Verwalten_Click(sender As Object, e As EventArgs)
        EE.PerformClick()
    End Sub
    ''' <summary>
    ''' Converts the two sliders into the player's balance value, where -100 is fully left and 100
    ''' is fully right. The left slider wins whenever it is not 50. For example, left 20 gives
    ''' 100-40 = 60, and with left at 50 and right at 20 the result is (100-40)*-1 = -60. Both at 50
    ''' gives 0.
    ''' </summary>
    Private Sub Set_Balance()

        Dim s As Double
        If LeftVolume2.Value = 50 Then
            If RightVolume2.Value = 50 Then
                s = 0
            Else
                s = (100 - RightVolume2.Value * 2) * -1
            End If
        Else
            s = 100 - (LeftVolume2.Value * 2)
        End If
        MediaPlayer1.settings.balance = CInt(s)
        ' Each label shows 100 minus twice its slider value (slider 50 shows "0", slider 10 shows
        ' "80"), and shows "-" when the slider is at 0.
        If LeftVolume2.Value = 0 Then leftVal.Text = "-" Else leftVal.Text = (100 - (LeftVolume2.Value * 2)).ToString
        If RightVolume2.Value = 0 Then RightVal.Text = "-" Else RightVal.Text = (100 - (RightVolume2.Value * 2)).ToString

    End Sub


    ''' <summary>
    ''' Clears the start and end Tags of the slot chosen by SnapPointer, redraws it (the blank Tags
    ''' leave the texts empty), and always switches segment looping off, even when SnapPointer is
    ''' outside 0–3.
    ''' </summary>
    Private Sub AussPin_Click(sender As Object, e As EventArgs)

        Select Case SnapPointer

            Case 0
                Auss1A.Tag = ""
                Auss1B.Tag = ""

            Case 1
                Auss2A.Tag = ""
                Auss2B.Tag = ""
            Case 2
                Auss3A.Tag = ""
                Auss3B.Tag = ""
            Case 3
                Auss4A.Tag = ""
                Auss4B.Tag = ""
        End Select

        stellAussDa()
        DoAussLoop = False
        GLNAussLoop.Visible = False

    End Sub

    ''' <summary>
    ''' Shows the current slot's Tags as mm:ss, with a blank text for 0 or an empty Tag, since
    ''' Val("") is 0. For example, Tag "125" gives d = Int(125/60) = 2 and 125-120 = 5, so "02:05".
    ''' Minutes above 99 simply print more digits.
    ''' </summary>
    Private Sub stellAussDa()
        Dim d As Integer

        Select Case SnapPointer
            Case 0
                If Val(Auss1A.Tag) = 0 Then Auss1A.Text = "" Else d = CInt(Int(Val(Auss1A.Tag) / 60)) : Auss1A.Text = d.ToString("00") + ":" + (Val(Auss1A.Tag) - d * 60).ToString("00")
                If Val(Auss1B.Tag) = 0 Then Auss1B.Text = "" Else d = CInt(Int(Val(Auss1B.Tag) / 60)) : Auss1B.Text = d.ToString("00") + ":" + (Val(Auss1B.Tag) - d * 60).ToString("00")
            Case 1
                If Val(Auss2A.Tag) = 0 Then Auss2A.Text = "" Else d = CInt(Int(Val(Auss2A.Tag) / 60)) : Auss2A.Text = d.ToString("00") + ":" + (Val(Auss2A.Tag) - d * 60).ToString("00")
                If Val(Auss2B.Tag) = 0 Then Auss2B.Text = "" Else d = CInt(Int(Val(Auss2B.Tag) / 60)) : Auss2B.Text = d.ToString("00") + ":" + (Val(Auss2B.Tag) - d * 60).ToString("00")
            Case 2
                If Val(Auss3A.Tag) = 0 Then Auss3A.Text = "" Else d = CInt(Int(Val(Auss3A.Tag) / 60)) : Auss3A.Text = d.ToString("00") + ":" + (Val(Auss3A.Tag) - d * 60).ToString("00")
                If Val(Auss3B.Tag) = 0 Then Auss3B.Text = "" Else d = CInt(Int(Val(Auss3B.Tag) / 60)) : Auss3B.Text = d.ToString("00") + ":" + (Val(Auss3B.Tag) - d * 60).ToString("00")
            Case 3
                If Val(Auss4A.Tag) = 0 Then Auss4A.Text = "" Else d = CInt(Int(Val(Auss4A.Tag) / 60)) : Auss4A.Text = d.ToString("00") + ":" + (Val(Auss4A.Tag) - d * 60).ToString("00")
                If Val(Auss4B.Tag) = 0 Then Auss4B.Text = "" Else d = CInt(Int(Val(Auss4B.Tag) / 60)) : Auss4B.Text = d.ToString("00") + ":" + (Val(Auss4B.Tag) - d * 60).ToString("00")
        End Select


    End Sub

    ''' <summary>
    ''' Toggles looping of the current slot's segment. When switching on, it loads AussVon/AussBis
    ''' from the Tags and jumps to the start; when switching off, it only resets the flag and the
    ''' button look.
    ''' </summary>
    Private Sub SwitchAussL()
        Select Case SnapPointer

            Case 0
                ' Looping needs both a start and an end; a slot with either Tag empty leaves the
                ' loop state unchanged.
                If Auss1A.Tag = "" Or Auss1B.Tag = "" Then Exit Sub
                If DoAussLoop = False Then DoAussLoop = True : GLNAussLoop.Visible = True : NAussLoop.FlatAppearance.BorderColor = MyColorON : AussVon = CInt(Val(Auss1A.Tag)) : AussBis = CInt(Val(Auss1B.Tag)) : PosAusSnap() Else DoAussLoop = False : GLNAussLoop.Visible = False : NAussLoop.FlatAppearance.BorderColor = Color.DarkGray
            Case 1
                If Auss2A.Tag = "" Or Auss2B.Tag = "" Then Exit Sub
                If DoAussLoop = False Then DoAussLoop = True : GLNAussLoop.Visible = True : NAussLoop.FlatAppearance.BorderColor = MyColorON : AussVon = CInt(Val(Auss2A.Tag)) : AussBis = CInt(Val(Auss2B.Tag)) : PosAusSnap() Else DoAussLoop = False : GLNAussLoop.Visible = False : NAussLoop.FlatAppearance.BorderColor = Color.DarkGray
            Case 2
                If Auss3A.Tag = "" Or Auss3B.Tag = "" Then Exit Sub
                If DoAussLoop = False Then DoAussLoop = True : GLNAussLoop.Visible = True : NAussLoop.FlatAppearance.BorderColor = MyColorON : AussVon = CInt(Val(Auss3A.Tag)) : AussBis = CInt(Val(Auss3B.Tag)) : PosAusSnap() Else DoAussLoop = False : GLNAussLoop.Visible = False : NAussLoop.FlatAppearance.BorderColor = Color.DarkGray
            Case 3
                If Auss4A.Tag = "" Or Auss4B.Tag = "" Then Exit Sub
                If DoAussLoop = False Then DoAussLoop = True : GLNAussLoop.Visible = True : NAussLoop.FlatAppearance.BorderColor = MyColorON : AussVon = CInt(Val(Auss4A.Tag)) : AussBis = CInt(Val(Auss4B.Tag)) : PosAusSnap() Else DoAussLoop = False : GLNAussLoop.Visible = False : NAussLoop.FlatAppearance.BorderColor = Color.DarkGray
        End Select


    End Sub

    ''' <summary>
    ''' The position slider is moved only when the segment start is within its Maximum; Slidepos
    ''' runs in both cases.
    ''' </summary>
    Private Sub PosAusSnap()
        If RecPosition2.Maximum >= AussVon Then RecPosition2.Value = AussVon
        Slidepos()

    End Sub

    Private Sub AussLoop_Click(sender As Object, e As EventArgs)
        SwitchAussL()
    End Sub


    ''' <summary>
    ''' Records the current slider position as the start of the current slot and sets SnapFlag. An
    ''' existing end is kept as it is.
    ''' </summary>
    Private Sub AussB1_Click(sender As Object, e As EventArgs) Handles AussB1.Click

        SnapFlag = True
        Select Case SnapPointer
            Case 0

                Auss1A.Tag = RecPosition2.Value.ToString
            Case 1
                Auss2A.Tag = RecPosition2.Value.ToString
            Case 2
                Auss3A.Tag = RecPosition2.Value.ToString
            Case 3
                Auss4A.Tag = RecPosition2.Value.ToString
        End Select
        SnapLed()
        stellAussDa()
    End Sub
    ''' <summary>
    ''' The hand cursor is set through Cursor.Current on hover and on every mouse move, and
    ''' MouseLeave restores the default; the same pattern repeats for the other buttons below.
    ''' </summary>
    Private Sub AussB1_MouseHover(sender As Object, e As EventArgs) Handles AussB1.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub AussB1_MouseLeave(sender As Object, e As EventArgs) Handles AussB1.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub AussB1_MouseMove(sender As Object, e As MouseEventArgs) Handles AussB1.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Records the current slider position as the end of the current slot, but only if a start
    ''' already exists; without a start, the click only sets SnapFlag and redraws.
    ''' </summary>
    Private Sub AussB2_Click(sender As Object, e As EventArgs) Handles AussB2.Click


        SnapFlag = True
        Select Case SnapPointer
            Case 0

                If Auss1A.Tag <> "" Then
                    Auss1B.Tag = RecPosition2.Value.ToString
                    ' The Tags are compared as strings. If the end equals the start, it is pushed
                    ' one second later so the segment is never empty: start "42" at position 42
                    ' gives end "43".
                    If Auss1A.Tag = Auss1B.Tag Then Auss1B.Tag = (RecPosition2.Value + 1).ToString

                End If

                SnapLed()
            Case 1
                If Auss2A.Tag <> "" Then
                    Auss2B.Tag = RecPosition2.Value.ToString
                    If Auss2A.Tag = Auss2B.Tag Then Auss2B.Tag = (RecPosition2.Value + 1).ToString
                End If
            Case 2
                If Auss3A.Tag <> "" Then
                    Auss3B.Tag = RecPosition2.Value.ToString
                    If Auss3A.Tag = Auss3B.Tag Then Auss3B.Tag = (RecPosition2.Value + 1).ToString
                End If
            Case 3
                If Auss4A.Tag <> "" Then
                    Auss4B.Tag = RecPosition2.Value.ToString
                    If Auss4A.Tag = Auss4B.Tag Then Auss4B.Tag = (RecPosition2.Value + 1).ToString
                End If
        End Select
        stellAussDa()
    End Sub

    Private Sub AussB2_MouseHover(sender As Object, e As EventArgs) Handles AussB2.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub AussB2_MouseLeave(sender As Object, e As EventArgs) Handles AussB2.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub AussB2_MouseMove(sender As Object, e As MouseEventArgs) Handles AussB2.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub ButX2_Click(sender As Object, e As EventArgs) Handles ButX2.Click
        PegelM2()
    End Sub

    Private Sub ButX2_MouseHover(sender As Object, e As EventArgs) Handles ButX2.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub ButX2_MouseLeave(sender As Object, e As EventArgs) Handles ButX2.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub ButX2_MouseMove(sender As Object, e As MouseEventArgs) Handles ButX2.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Toggles the PegelMalZwei flag and shows its state through the ButX2 border color.
    ''' </summary>
    Private Sub PegelM2()
        If PegelMalZwei = True Then
            PegelMalZwei = False
            ButX2.FlatAppearance.BorderColor = Color.DarkGray
        Else
            PegelMalZwei = True
            ButX2.FlatAppearance.BorderColor = MyColorON

        End If

    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Switches between the record list and JustPlay mode. Entering the mode hides the source and
    ''' filter panels and sizes the video to the screen height; leaving it shows them again.
    ''' </summary>
    Private Sub JustPlay_Click(sender As Object, e As EventArgs) Handles JustPlay.Click

        Try
            If JustPlayer = True Then
                RadioClick("Normlist")
                JustPlayer = False : ButFS1.Tag = "" : ButFS1.Visible = True : MainLog.Visible = False
                ' HttpView is switched back on only in slave mode; entering JustPlay always
                ' switches it off.
                If BeAslave Then
                    HttpView = True
                End If
                PanelSource.Visible = True : PanelFilter.Visible = True
                JustPlay.BackgroundImage = My.Resources.Play3

            Else
                JustPlay.BackgroundImage = My.Resources.play21
                RadioClick("JustPlay")
                JustPlayer = True
                ButFS1.Tag = "1" : ButFS1.Visible = False : MainLog.Visible = True : HttpView = False
                Dim thisScreen As Screen = Screen.FromControl(Me)

                VideoHeight = thisScreen.Bounds.Height

                With MediaPlayer1
                    ' The video height is the height of the screen the form is on, minus 550. For
                    ' example, a 1080-pixel screen gives 1049 x 530.
                    .Size = New Size(1049, VideoHeight - 550)

                    PanelSource.Visible = False : PanelFilter.Visible = False
                End With

            End If


        Catch ex As Exception
            Meldung("Error " + Err.Number.ToString + " in setting Video Size", True)
        End Try

        ' JustSwitch and BrowseRecords are outside the Try, so the layout and listing refresh even
        ' after an error in the size setup.
        JustSwitch()
        BrowseRecords()
    End Sub

    Private Sub JustPlay_MouseHover(sender As Object, e As EventArgs) Handles JustPlay.MouseHover
        Cursor.Current = Cursors.Hand
        JustPlay.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub JustPlay_MouseLeave(sender As Object, e As EventArgs) Handles JustPlay.MouseLeave
        Cursor.Current = Cursors.Default
        JustPlay.FlatAppearance.BorderSize = 0
    End Sub

    Private Sub JustPlay_MouseMove(sender As Object, e As MouseEventArgs) Handles JustPlay.MouseMove
        Cursor.Current = Cursors.Hand
        JustPlay.FlatAppearance.BorderSize = 1
    End Sub

    ''' <summary>
    ''' Shows or hides controls to match JustPlayer. List mode takes visibility from the Konfig
    ''' options and the user/lock flags; JustPlay mode hides the list tools, halves the window
    ''' height, and shows the folder browser.
    ''' </summary>
    Public Sub JustSwitch()
        SysStatus.Text = ""
        If JustPlayer = False Then
            If Val(Konfig.ShowLast.Text) > 0 Then LastNR.Visible = True Else LastNR.Visible = False
            If Konfig.MarkPersonal.Checked Then MyFavList.Visible = True Else MyFavList.Visible = False
            If Konfig.PublicMark.Checked Then SysFlist.Visible = True Else SysFlist.Visible = False
            LBschVis()
            ButFS1.Tag = "" : ButFS1.Visible = True : Me.Height = myHight : ManiStatus.Visible = True
            If Konfig.AClearCopy.Checked Then Transcription.Visible = True Else Transcription.Visible = False
            ' InstantPlay, Archiv and EditNote are only switched on here, so when their condition
            ' is false they keep the visibility they already had.
            If Konfig.AllowInstantPlay.Checked Then InstantPlay.Visible = True
            If AllowBackup = True Then Archiv.Visible = True
            Period.Visible = True
            TagFilter.Visible = True
            If MoreUser.Visible = False Then AFilter.Visible = True Else AFilter.Visible = False
            BFilter.Visible = True
            ' The note editor appears only if note editing is enabled, the user is not locked, and
            ' PlessCDR has an empty Tag.
            If Konfig.NoteEdit.Checked And Not UserLock Then If PlessCDR.Tag = "" Then EditNote.Visible = True
            If Not UserLock Then NoteText.Visible = True
            JustPlay.FlatAppearance.BorderColor = Color.DarkGray : IOin.Visible = True : IOout.Visible = True
            LedVid = False : BrowseFolder.Visible = False : BrowseDir.Visible = False : ListView1.Visible = True
            ToolTip1.SetToolTip(LabCaller, "Internal user (observe call direction indication)")
            ToolTip1.SetToolTip(LabCalled, "External user (observe call direction indication)")
            ToolTip1.SetToolTip(LabID, "Unique record ID")
            ToolTip1.SetToolTip(TTRpic, "Time to Answer (ringing time)")
            VideoSwitch = False
            If RecEnabled = True Then RecPannel.Visible = True
            LessAudio()
            LessRecord()

        Else
            ' Any active last-played or favourites list has its button clicked through
            ' PerformClick, so that handler runs before the button is hidden.
            If LastPlay = True Then LastNR.PerformClick()
            If mFavPlay = True Then MyFavList.PerformClick()
            If FavPlay = True Then SysFlist.PerformClick()

            LastNR.Visible = False : SysFlist.Visible = False : MyFavList.Visible = False
            LBschInv()
            LBschInv()
            TTRpic.Visible = False
            ButFS1.Tag = "1" : ButFS1.Visible = False : PlessCDR.Location = New Point(ListView1.Location.X, myhH.Location.Y)
            ' The window height switches between the myHight and myHalfH fields.
            Me.Height = myHalfH
            MP3Butt.Visible = False : ManiStatus.Visible = False : OptionPannel.Visible = False : Aussrec.Visible = False

            StoricTS = False : Transcription.Visible = False : TransSW.Visible = False : TransPictureBox.Visible = False

            Dictate.Hide()
            InstantPlay.Visible = False
            If AllowBackup = True Then Archiv.Visible = False
            Period.Visible = False : TagFilter.Visible = False : AFilter.Visible = False : BFilter.Visible = False
            EditNote.Visible = False : NoteText.Visible = False


            JustPlay.FlatAppearance.BorderColor = MyColorON : IOin.Visible = False : IOout.Visible = False : JustPlay.Visible = True

            LedVid = True : BrowseFolder.Visible = True : BrowseDir.Visible = True : ListView1.Visible = False
            ManiStatus.Text = "unknown" : ManiStatus.BackColor = Color.Transparent
            ' The iQM controls are hidden only when iQM is enabled; otherwise they are left as
            ' they are.
            If iQMEnabled = True Then iQMablist.Visible = False : iQMlab.Visible = False : iQMLinkLed.Visible = False : iQMlistLed.Visible = False : iQMLink.Visible = False : iQMLIst.Visible = False

            If RecEnabled = True Then RecPannel.Visible = False
        End If
        ' DoEvents lets the form process pending messages, so the changed layout is painted before
        ' the caller continues.
        Application.DoEvents()

    End Sub


    ''' <summary>
    ''' On Error Resume Next skips any failing statement, so the record listing at the end still
    ''' runs.
    ''' </summary>
    Private Sub BrowseFolder_Click(sender As Object, e As EventArgs) Handles BrowseFolder.Click
        On Error Resume Next

        FolderBrowserDialog1.SelectedPath = BrowseDir.Text

        Dim fb As DialogResult = FolderBrowserDialog1.ShowDialog()

        If fb = Windows.Forms.DialogResult.OK Then
            BrowseDir.Text = FolderBrowserDialog1.SelectedPath
            ' Stores the folder with a trailing backslash, so "D:\Media" becomes "D:\Media\" and
            ' can be joined directly with file names.
            If Mid(BrowseDir.Text, Len(BrowseDir.Text), 1) <> "\" Then BrowseDir.Text = BrowseDir.Text + "\"
        End If

        ' Runs on Cancel too, re-listing the unchanged folder.
        BrowseRecords()
    End Sub

    Private Sub BrowseFolder_MouseHover(sender As Object, e As EventArgs) Handles BrowseFolder.MouseHover
        Cursor.Current = Cursors.Hand
        BrowseFolder.FlatAppearance.BorderSize = 1

    End Sub
    Private Sub BrowseFolder_MouseLeave(sender As Object, e As EventArgs) Handles BrowseFolder.MouseLeave
        Cursor.Current = Cursors.Default
        BrowseFolder.FlatAppearance.BorderSize = 0

    End Sub

    Private Sub BrowseFolder_MouseMove(sender As Object, e As MouseEventArgs) Handles BrowseFolder.MouseMove
        Cursor.Current = Cursors.Hand
        BrowseFolder.FlatAppearance.BorderSize = 1

    End Sub

    Private Sub Label18_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' iQM counts as enabled whenever a port is configured in Konfig. The button turns dim gray
    ''' only in that case, but iQMLinkOK is set either way.
    ''' </summary>
    Private Sub iQMLink_Click(sender As Object, e As EventArgs)
        If Konfig.iSSPort.Text = "" Then iQMEnabled = False Else iQMEnabled = True

        If iQMEnabled = True Then iQMLink.BackColor = Color.DimGray
        iQMLinkOK = True
    End Sub
End Class
