' Locks and unlocks the player with one or two passwords, prepares encrypted recordings for
' playback, and switches the window between compact and full layouts and between list views.
' UserSperre_Click opens the password box, and PWTB_KeyDown checks what is typed in it. The flag
' ndKey carries the step from password 1 to password 2 between these two handlers, and both call
' Aufzu once UserLock changes. The Tag strings of PlessVolume and PlessCDR ("1" or empty) hold the
' compact state that LessAudio, LessRecord and Breite read to hide controls and pick sizes. The
' list toggles flip their mode flag, switch other modes off through PerformClick, mark the active
' button through RadioClick, and finish by calling BrowseRecords.
Imports System.Text

Partial Public Class Form1
    Inherits Form

#Region "User Control"

    ''' <summary>
    ''' This handler and the MouseLeave and MouseMove handlers below show a hand cursor and a
    ''' one-pixel border while the pointer is over the button, and restore the default cursor and a
    ''' zero border when it leaves; the same pattern repeats for the other buttons in this file.
    ''' </summary>
    Private Sub UserSperre_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles UserSperre.MouseHover
        Cursor.Current = Cursors.Hand
        UserSperre.FlatAppearance.BorderSize = 1
    End Sub
    Private Sub UserSperre_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles UserSperre.MouseLeave
        Cursor.Current = Cursors.Default
        UserSperre.FlatAppearance.BorderSize = 0
    End Sub
    Private Sub UserSperre_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UserSperre.MouseMove
        Cursor.Current = Cursors.Hand
        UserSperre.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub UserSperre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserSperre.Click
        ' Each click restarts the password sequence at password 1, so a pending password-2 step
        ' from PWTB_KeyDown is dropped.
        ndKey = False
        ' With no password 1 configured the button does nothing, so the player can neither be
        ' locked nor unlocked from here.
        If Konfig.UserPW.Text = "" Then
            Exit Sub
        End If
        If UserLock = True Then
            ' The first click while locked only opens the empty password box with its label and
            ' focus, then returns without changing the lock.
            If PWTB.Visible = False Then
                PWTB.Text = ""
                PWTB.Visible = True
                If ndKey = False Then
                    PLabel1.Text = "PW1"
                    ToolTip1.SetToolTip(PWTB, "Enter Player Password 1")
                Else
                    PLabel1.Text = "PW2"
                    ToolTip1.SetToolTip(PWTB, "Enter Player Password 2")
                End If
                PLabel1.Visible = True
                PWTB.Focus()
                Exit Sub
            End If
            ' A second click while locked unlocks with password 1 only when no password 2 is set;
            ' the step to password 2 runs only when Enter is pressed in PWTB_KeyDown.
            If PWTB.Text = Konfig.UserPW.Text And Konfig.UserPW2.Text = "" Then
                UserLock = False
                PWTB.Text = ""
                PWTB.Visible = False
                PLabel1.Visible = False
            Else
                Exit Sub
            End If
        Else
            ' When unlocked, a click locks at once without asking for a password.
            UserLock = True
        End If
        ' Aufzu is reached only after the lock state has changed, either by locking or by
        ' unlocking with password 1 when no password 2 exists.
        Call Aufzu()
    End Sub
    ''' <summary>
    ''' Sets Mydecriptfile to the playable path, or to an empty string when anything fails;
    ''' callers must check for empty. A recording that cannot be decrypted sets AESnoGo and
    ''' leaves no copy.
    ''' </summary>
    Private Sub Audioentschl(ByVal MyEncodet As String, ByVal orgurl As String)
        Try
            AESnoGo = False
            ' A decrypted copy already present under myREC is reused, so each recording is
            ' decrypted at most once while that copy exists.
            If My.Computer.FileSystem.FileExists(myREC & orgurl) Then
                Mydecriptfile = myREC & orgurl
                SysStatus.Text = ""
                ' DoEvents lets the status label repaint before the file is read and decrypted,
                ' which can take a while.
                Application.DoEvents()
                Exit Sub
            End If
            SysStatus.Text = "decryp audio file"
            Application.DoEvents()
            ' Clearing the path first means an exception during the read or AESent leaves
            ' Mydecriptfile empty through the Catch.
            Mydecriptfile = ""
            Dim mytext As String

            mytext = My.Computer.FileSystem.ReadAllText(MyEncodet)
            mytext = AESent(mytext)
            Mydecriptfile = myREC & orgurl
            If AESnoGo = True Then SysStatus.Text = "" : Exit Sub
            ' The AESent result is written back through the Windows ANSI code page 1252, which
            ' gives each character back as the one byte it was made from.
            Dim bytes() As Byte = Encoding.GetEncoding(1252).GetBytes(mytext)
            ' The final False argument makes WriteAllBytes overwrite any existing file rather than
            ' append to it.
            My.Computer.FileSystem.WriteAllBytes(myREC & orgurl, bytes, False)
            SysStatus.Text = ""
            Application.DoEvents()
        Catch ex As Exception
            Mydecriptfile = ""
            SysStatus.Text = ""
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when the first 100 characters look like an unencrypted recording: a RIFF header
    ''' with WAVEfmt anywhere; for paths containing ".mp3", first two non-null characters both with
    ''' code 63; for any other path, the text "INVITE sip:".
    ''' </summary>
    Private Function IstClear(ByVal datei As String) As Boolean        ' Check Mp3 /wave as cleartext file
        ' The array is filled from index 1, so index 0 stays a null character and is never
        ' examined.
        Dim mp3Packet(0 To 100) As Char, t1 As String, i As Integer
        Try
            t1 = ""
            Dim objRead As New System.IO.StreamReader(datei)
            ' A file of 100 bytes or less is not read at all, so t1 stays empty and the function
            ' returns False.
            If objRead.BaseStream.Length > 100 Then objRead.ReadBlock(mp3Packet, 1, 100)
            objRead.Close()
            For i = 1 To 100
                ' Null characters are dropped, so t1 is a compacted string and the InStr checks
                ' match markers even when null characters sit among the first 100 read.
                If mp3Packet(i) <> Chr(0) Then t1 &= mp3Packet(i)
            Next
            If InStr(t1, "RIFF") > 0 And InStr(t1, "WAVEfmt") > 0 Then Return True
            ' InStr is case-sensitive here, so a path ending in ".MP3" takes the else branch and
            ' is tested for the SIP marker instead.
            If InStr(datei, ".mp3") > 0 Then
                ' Mid returns an empty string past the end of t1, which keeps Asc from being
                ' called on nothing when t1 is shorter than two characters.
                If Mid(t1, 1, 1) <> "" And Mid(t1, 2, 1) <> "" Then
                    If Asc(Mid(t1, 1, 1)) = 63 And Asc(Mid(t1, 2, 1)) = 63 Then Return True
                End If
            Else
                If InStr(t1, "INVITE sip:") > 0 Then Return True
            End If
            Return False
        Catch ex As Exception
            ' Any failure to open or read the file counts as not cleartext.
            Return False
        End Try
    End Function

#End Region

#Region "Volume/Balance"
    Private Sub LOnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LOnOff.Click
        ' LeftVal.Tag "M" marks the left channel as muted. Muting one side resets the other slider
        ' to 50 and clears its mute, so at most one side is muted at a time; LOnOff.Tag keeps the
        ' earlier left value as text, for example 70 becomes "70" before the slider goes to 0.
        If LeftVal.Tag = "" Then
            LeftVal.Tag = "M"
            RightVolume2.Value = 50
            RightVal.Tag = ""
            ROnOff.Tag = ""
            ROnOff.BackgroundImage = My.Resources.Lautsp
            LOnOff.Tag = LeftVolume2.Value.ToString
            LeftVolume2.Value = 0
            LOnOff.BackgroundImage = My.Resources.Mute
        Else
            LeftVal.Tag = ""
            ' Val turns the stored text back into the slider value, "70" gives 70; an empty Tag
            ' gives 0, which happens when the right button cleared it while the left was muted.
            LeftVolume2.Value = Val(LOnOff.Tag)
            LOnOff.Tag = ""
            LOnOff.BackgroundImage = My.Resources.Lautsp
        End If

        ' Set_Balance runs after either branch so the new slider values take effect.
        Set_Balance()
    End Sub
    Private Sub LOnOff_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LOnOff.MouseHover
        Cursor.Current = Cursors.Hand
        LOnOff.FlatAppearance.BorderSize = 1
    End Sub
    Private Sub LOnOff_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LOnOff.MouseLeave
        Cursor.Current = Cursors.Default
        LOnOff.FlatAppearance.BorderSize = 0
    End Sub
    Private Sub LOnOff_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LOnOff.MouseMove
        Cursor.Current = Cursors.Hand
        LOnOff.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub ROnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ROnOff.Click
        ' Mirror of LOnOff_Click with the channels swapped: RightVal.Tag marks the mute,
        ' ROnOff.Tag keeps the earlier right value, and the left slider is reset to 50.
        If RightVal.Tag = "" Then
            RightVal.Tag = "M"
            LeftVolume2.Value = 50
            LeftVal.Tag = ""
            LOnOff.Tag = ""
            LOnOff.BackgroundImage = My.Resources.Lautsp
            ROnOff.Tag = RightVolume2.Value.ToString
            RightVolume2.Value = 0
            ROnOff.BackgroundImage = My.Resources.Mute
        Else
            RightVal.Tag = ""
            RightVolume2.Value = Val(ROnOff.Tag)
            ROnOff.Tag = ""
            ROnOff.BackgroundImage = My.Resources.Lautsp
        End If
        Set_Balance()
    End Sub
    Private Sub rOnOff_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ROnOff.MouseHover
        Cursor.Current = Cursors.Hand
        ROnOff.FlatAppearance.BorderSize = 1
    End Sub
    Private Sub rOnOff_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ROnOff.MouseLeave
        Cursor.Current = Cursors.Default
        ROnOff.FlatAppearance.BorderSize = 0
    End Sub
    Private Sub rOnOff_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ROnOff.MouseMove
        Cursor.Current = Cursors.Hand
        ROnOff.FlatAppearance.BorderSize = 1
    End Sub

#End Region

#Region "Form and Pannel Resize"

    ''' <summary>
    ''' CntPannel is shown only when the volume panel is not compact, so a call with True has no
    ''' effect in compact mode.
    ''' </summary>
    Private Sub CntPunkte(ByVal onoff As Boolean)
        If onoff Then
            If PlessVolume.Tag <> "1" Then CntPannel.Visible = True
        Else
            CntPannel.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Tag "1" selects the compact layout: volume and balance controls are hidden and the form
    ''' shrinks to myHalfW; otherwise everything is shown again at myWidth.
    ''' </summary>
    Private Sub LessAudio()
        If PlessVolume.Tag = "1" Then              ' Plevolume Small
            Daempf2.Visible = False
            Daempf3.Visible = False
            SetmyVol.Visible = False
            ButMute.Visible = False
            LOnOff.Visible = False
            ROnOff.Visible = False
            BeepButt.Visible = False
            myVol.Visible = False
            CntPunkte(False)
            MaxVol.Visible = False
            SetmyVol.Visible = False
            SuchPan.Location = New Point(myH.Location.X + PlessVolume.Width, SuchPan.Location.Y)
            RightVolume2.Visible = False
            leftVal.Visible = False
            RightVal.Visible = False
            DelLeft.Visible = False
            DelRight.Visible = False
            VPB2.Visible = False          ' vLink2L
            VPB3.Visible = False          ' vLink2R
            PegelBGD.Visible = False
            TPB1.Visible = False            ' Balanceregler
            LeftVolume2.Visible = False
            ButX2.Visible = False
            VPB1.Visible = False
            Counterbox.Visible = False
            PictureBox12.Visible = False
            PlessVolume.Location = New Point(myH.Location.X, LessDir.Location.Y)
            ' The list moves left by myDeltaW and right by the width of PlessVolume, and PlessCDR
            ' follows the new list position.
            ListView1.Location = New Point(myH.Location.X - myDeltaW + PlessVolume.Width, ListView1.Location.Y)
            PlessCDR.Location = New Point(ListView1.Location.X, PlessCDR.Location.Y)
            ' In compact mode the log list fills the whole gap down to GlimSearch, unlike the
            ' expanded branch, which rounds its height to whole items.
            LBschoen.Height = GlimSearch.Location.Y - LBschoen.Location.Y
            MainLog.Height = LBschoen.Height
            Application.DoEvents()
            ' The title buttons are anchored to the new right edge at 30-pixel steps; with myHalfW
            ' 600, ExitBut sits at x 568, MinButt 538, MyHelp 508, GoKonfig 478 and UserSperre
            ' 445.
            Me.Width = myHalfW
            LessDir.Location = New Point(myHalfW - PlessVolume.Width, Counterbox.Location.Y)
            ExitBut.Location = New Point((myHalfW - 32), 7)
            MinButt.Location = New Point((myHalfW - 62), 7)
            MyHelp.Location = New Point((myHalfW - 92), 7)
            GoKonfig.Location = New Point((myHalfW - 122), 7)
            UserSperre.Location = New Point((myHalfW - 155), 6)
            Application.DoEvents()
        Else                ' Plevolume Expand
            ListView1.Location = New Point(myH.Location.X, ListView1.Location.Y)
            PlessCDR.Location = New Point(ListView1.Location.X, PlessCDR.Location.Y)
            Application.DoEvents()
            Counterbox.Visible = True
            PictureBox12.Visible = True
            SetmyVol.Visible = True
            VPB2.Visible = True         ' vLink2L
            VPB3.Visible = True       ' vLink2R
            PegelBGD.Visible = True
            TPB1.Visible = True         ' Balanceregler
            LeftVolume2.Visible = True
            RightVolume2.Visible = True
            Me.Width = myWidth
            LessDir.Location = New Point(myWidth - PlessVolume.Width, Counterbox.Location.Y)
            ' Integer division rounds the height down to whole list items; a 250-pixel gap with
            ' ItemHeight 16 gives 15 items, or 240 pixels, and MainLog takes the same height.
            LBschoen.Height = ((GlimSearch.Location.Y - LBschoen.Location.Y) \ LBschoen.ItemHeight) * LBschoen.ItemHeight
            MainLog.Height = LBschoen.Height
            ExitBut.Location = New Point((myWidth - 32), 7)
            MinButt.Location = New Point((myWidth - 62), 7)
            MyHelp.Location = New Point((myWidth - 92), 7)
            GoKonfig.Location = New Point((myWidth - 122), 7)
            UserSperre.Location = New Point((myWidth - 155), 6)
            PlessVolume.Location = New Point(myhH.Location.X - PlessVolume.Width, Counterbox.Location.Y)
            VPB1.Visible = True
            myVol.Visible = True
            VPB1.BackColor = Color.Black
            CntPunkte(True)
            Daempf2.Visible = True
            Daempf3.Visible = True
            SuchPan.Location = New Point(mySuchPan, SuchPan.Location.Y)
            MaxVol.Visible = True
            SetmyVol.Visible = True
            ButMute.Visible = True
            LOnOff.Visible = True
            ROnOff.Visible = True
            DelLeft.Visible = True
            DelRight.Visible = True
            ButX2.Visible = True
            ' Transcription appears only when AClearCopy is checked and the program is not in
            ' JustPlayer mode.
            If (Konfig.AClearCopy.Checked) And JustPlayer = False Then
                Transcription.Visible = True
            Else
                Transcription.Visible = False
            End If
            T1FirstLoop = True
        End If
    End Sub
    Sub LessRecord()
        ' Tag "1" shrinks the form to myHalfH, moves PlessCDR up beside myhH and hides the list
        ' and note controls. Expanding happens only outside JustPlayer mode, so in JustPlayer mode
        ' with an empty Tag the layout is left as it is.
        If PlessCDR.Tag = "1" Then              ' PlessCDR Small Rec Buttons
            Me.Height = myHalfH
            PlessCDR.Location = New Point(ListView1.Location.X, myhH.Location.Y)
            EditNote.Visible = False
            NoteText.Visible = False
            OptionPannel.Visible = False
            ListView1.Visible = False
            ManiStatus.Visible = False
        ElseIf JustPlayer = False Then              ' PlessCDR Expand Rec Buttons
            Me.Height = myHight
            If (Konfig.NoteEdit.Checked) Then
                EditNote.Visible = True
            End If
            NoteText.Visible = True
            PlessCDR.Location = New Point(ListView1.Location.X, ListView1.Location.Y + ListView1.Height)
            ListView1.Visible = True
            ManiStatus.Visible = True
            ' RecPannel is only ever shown here; it is not hidden when the record area shrinks.
            If RecEnabled = True Then
                RecPannel.Visible = True
            End If
        End If
    End Sub
    Private Sub Breite()
        ' The narrower width applies only when both the volume panel and the record buttons are
        ' compact; it is RHeader's x position plus mySuchPan plus the width of VPB1.
        If PlessVolume.Tag = "" Then      ' Plevolume late
            Me.Width = myWidth
        Else
            If PlessCDR.Tag = "1" Then                   ' PlessCDR Small Rec Buttons
                Me.Width = RHeader.Location.X + mySuchPan + VPB1.Width
            Else
                Me.Width = myWidth
            End If
        End If
    End Sub
    Private Sub PlessVolume_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlessVolume.Click
        ' PlessCDR is made visible when ARecDetz is checked but is never hidden by this handler.
        If Konfig.ARecDetz.Checked Then
            PlessCDR.Visible = True
        End If
        LessDir.Tag = ""
        ' The Tag toggles between "" and "1", and LessAudio then rebuilds the layout for the new
        ' state.
        If PlessVolume.Tag = "" Then
            PlessVolume.Tag = "1"
        Else
            PlessVolume.Tag = ""
        End If
        Call LessAudio()
    End Sub
    Private Sub PlessVolume_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlessVolume.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub
    Private Sub PlessVolume_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlessVolume.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub PlessVolume_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PlessVolume.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub
    Private Sub Daempf2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Daempf2.Click
        ' inT2 toggles on each click, and the border shows MyColorON while the flag is True and
        ' dark gray while it is False.
        If inT2 = False Then
            inT2 = True
            Daempf2.FlatAppearance.BorderColor = MyColorON
        Else
            inT2 = False
            Daempf2.FlatAppearance.BorderColor = Color.DarkGray
        End If
    End Sub
    Private Sub Daempf2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Daempf2.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub
    Private Sub Daempf2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Daempf2.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub Daempf2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Daempf2.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub
    Private Sub Daempf3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Daempf3.Click
        ' Same toggle as Daempf2, using the flag inT3.
        If inT3 = False Then
            inT3 = True
            Daempf3.FlatAppearance.BorderColor = MyColorON
        Else
            inT3 = False
            Daempf3.FlatAppearance.BorderColor = Color.DarkGray
        End If
    End Sub
    Private Sub Daempf3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Daempf3.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub
    Private Sub Daempf3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Daempf3.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub Daempf3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Daempf3.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub

#End Region

#Region "LastNr MyList Start"
    Private Sub PWTB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PWTB.KeyDown
        ' The box and its label hide on every Enter, even with a wrong password, so a failed entry
        ' needs another click on UserSperre.
        If e.KeyCode = Keys.Enter Then
            PWTB.Visible = False
            PLabel1.Visible = False
            If UserLock = True Then
                ' ndKey True means password 1 was accepted earlier; a correct password 2 unlocks,
                ' and a wrong one leaves the player locked with ndKey still set.
                If ndKey = True Then
                    If PWTB.Text = Konfig.UserPW2.Text Then
                        ndKey = False
                        UserLock = False
                        Call Aufzu()
                    End If
                Else
                    If PWTB.Text = Konfig.UserPW.Text Then
                        ' When password 2 is configured, the box reopens empty for the second
                        ' password instead of unlocking.
                        If Konfig.UserPW2.Text <> "" Then
                            ndKey = True
                            PWTB.Text = ""
                            PLabel1.Text = "PW2"
                            ToolTip1.SetToolTip(PWTB, "Enter Player Password 2")
                            PWTB.Visible = True
                            PLabel1.Visible = True
                            PWTB.Focus()
                        Else
                            UserLock = False
                            Call Aufzu()
                        End If
                    End If
                End If
            Else

                ' When not locked, the box guards setup: a non-empty CentralPW takes precedence
                ' over LocalPW, and an empty LocalPW opens setup with any input.
                If CentralPW <> "" Then
                    If PWTB.Text = CentralPW Then
                        Call GoToSetup()
                    End If
                Else
                    If PWTB.Text = LocalPW Or LocalPW = "" Then
                        Call GoToSetup()
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub LBschVis()
        ' Nothing is shown while ButFS1.Tag is "1".
        If ButFS1.Tag <> "1" Then
            LBschoen.Visible = True
            DateHeader.Visible = True
            ' The "kB" mark is shown only in the plain list view, with no favorites, last-played
            ' or HTTP view active.
            If FavPlay = False And mFavPlay = False And LastPlay = False And HttpView = False Then
                LabMark.Text = "kB"
            Else
                LabMark.Text = ""
            End If
        End If
    End Sub
    Private Sub LBschInv()
        ' LBschoen is hidden in both modes; only in JustPlayer mode is DateHeader hidden too and
        ' the tab header set to "File".
        If JustPlayer Then
            DateHeader.Visible = False
            LBschoen.Visible = False
            TabHeader.Text = "File"
        Else
            TabHeader.Text = ""
            LBschoen.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' All seven list buttons are reset to dark gray, then only the one named by onkey is marked;
    ''' an unknown key leaves all of them gray. Period is visible only for Normlist, and Archiv
    ''' leaves its visibility unchanged.
    ''' </summary>
    Public Sub RadioClick(ByVal onkey As String)
        Normlist.FlatAppearance.BorderColor = Color.DarkGray
        LastNR.FlatAppearance.BorderColor = Color.DarkGray
        SysFlist.FlatAppearance.BorderColor = Color.DarkGray
        MyFavList.FlatAppearance.BorderColor = Color.DarkGray
        JustPlay.FlatAppearance.BorderColor = Color.DarkGray
        InstantPlay.FlatAppearance.BorderColor = Color.DarkGray
        Archiv.FlatAppearance.BorderColor = Color.DarkGray
        Select Case onkey
            Case "Normlist"
                Normlist.FlatAppearance.BorderColor = MyColorON
                Period.Visible = True
            Case "LastNR"
                LastNR.FlatAppearance.BorderColor = MyColorON
                Period.Visible = False
            Case "SysFlist"
                SysFlist.FlatAppearance.BorderColor = MyColorON
                Period.Visible = False
            Case "MyFavList"
                MyFavList.FlatAppearance.BorderColor = MyColorON
                Period.Visible = False
            Case "JustPlay"
                JustPlay.FlatAppearance.BorderColor = MyColorON
                Period.Visible = False
            Case "InstantPlay"
                InstantPlay.FlatAppearance.BorderColor = MyColorON
                Period.Visible = False
            Case "Archiv"
                Archiv.FlatAppearance.BorderColor = MyColorON
        End Select
    End Sub

    Private Sub LastNR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LastNR.Click
        Try
            ' Turning last-played off returns to the normal list and restores the cut and copy
            ' buttons according to AllCutOut and AlCopy.
            If LastPlay Then
                Call RadioClick("Normlist")
                LastPlay = False
                PerioTmp = Periode
                Call JustSwitch()
                If Konfig.AllCutOut.Checked Then
                    MLauss1.Visible = True
                Else
                    MLauss1.Visible = False
                End If
                If Konfig.AlCopy.Checked Then
                    MLcopy1.Visible = True
                Else
                    MLcopy1.Visible = False
                End If
                ' In slave mode, leaving last-played switches to the HTTP view before the records
                ' are reloaded.
                If BeAslave Then
                    HttpView = True
                Else
                    GoTo LastExit
                End If

            Else
                LastPlay = True
                LabMark.Text = ""
                ' Other list modes are switched off through their own click handlers, each of
                ' which also reloads records, before last-played is marked as active.
                If mFavPlay Then MyFavList.PerformClick()
                If FavPlay Then SysFlist.PerformClick()
                Call RadioClick("LastNR")
                MLauss1.Visible = False
                MLcopy1.Visible = False
                HttpView = False
            End If

        Catch ex As Exception
            ' Errors are reported through Meldung with the error number, and the records are still
            ' reloaded below.
            Call Meldung("Error " & CStr(Err.Number) & " in switch to Last Track played", True)
        End Try
LastExit:
        ' Every path, including errors, ends by reloading the list for the new mode.
        Call BrowseRecords()
    End Sub
    Private Sub LastNR_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LastNR.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub
    Private Sub LastNR_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LastNR.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub LastNR_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LastNR.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub MyFavList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyFavList.Click
        Try
            ' Turning own favorites off mirrors LastNR_Click: back to the normal list, CopyMyToSys
            ' hidden, and the cut and copy buttons restored according to the configuration.
            If mFavPlay Then
                Call RadioClick("Normlist")
                mFavPlay = False
                CopyMyToSys.Visible = False
                MyFavList.FlatAppearance.BorderColor = Color.DarkGray
                Call JustSwitch()
                If Konfig.AllCutOut.Checked Then
                    MLauss1.Visible = True
                Else
                    MLauss1.Visible = False
                End If
                If Konfig.AlCopy.Checked Then
                    MLcopy1.Visible = True
                Else
                    MLcopy1.Visible = False
                End If
                If BeAslave Then
                    HttpView = True
                Else
                    GoTo MFLcancel
                End If
            Else

                ' The system favorites and last-played modes are switched off through their
                ' handlers first, so only one list mode stays active.
                If FavPlay Then SysFlist.PerformClick()
                If LastPlay Then LastNR.PerformClick()
                LabMark.Text = ""
                Call RadioClick("MyFavList")
                mFavPlay = True
                PerioTmp = Periode
                ' CopyMyToSys is placed 5 pixels right of ButFS1, but is shown only when
                ' PublicMark is checked.
                CopyMyToSys.Location = New Point(ButFS1.Location.X + ButFS1.Width + 5, ButFS1.Location.Y)
                If Konfig.PublicMark.Checked Then CopyMyToSys.Visible = True
                MyFavList.FlatAppearance.BorderColor = MyColorON
                MLauss1.Visible = False
                MLcopy1.Visible = False
                HttpView = False
            End If
        Catch ex As Exception
            Call Meldung("Error " & CStr(Err.Number) & " in switch to my favorid Tracks", True)
        End Try
MFLcancel:
        ' As in LastNR_Click, the records are reloaded on every path, including after an error.
        Call BrowseRecords()
    End Sub
    Private Sub MyFavList_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyFavList.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub
    Private Sub MyFavList_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyFavList.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub MyFavList_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyFavList.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub
#End Region

End Class
