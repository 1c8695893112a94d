' Playback control and record-list handling for the player form: stopping and unloading a track,
' toggling mute, locking and unlocking the search and list controls, and an instant-play listing
' of the current month's recordings. The eject path runs EE_Click, then PressEE, then EjectDev.
' PressEE stops the player, deletes temporary files and re-enables the search controls, and
' EjectDev resets every display, counter and marker before closing the player. The play path runs
' Playdump, then reads PlistCnt.Text as an index into Playlist to choose ActualClip for PressPlay.
' Instant play toggles on InstantPlay.Tag, and while it is on, RescUeTimer keeps calling
' BrowseInstant unless SperrSuche is set.
Imports WMPLib
Imports System.IO
Imports Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Security.Cryptography
Imports System.Collections.Generic
Imports System.Runtime.InteropServices
Imports CoreAudioApi
Imports System.Linq
Imports System.Xml
Imports System.Windows.Forms
Partial Public Class Form1
    Inherits Form

    Private Sub MLauss_Click(sender As Object, e As EventArgs)
        CopyUndPaste(1)
    End Sub


    Private Sub MLdel_Click(sender As Object, e As EventArgs)
        deleterecords()
    End Sub

    ''' <summary>
    ''' Toggles mute. The displayed volume text is saved in VolVal.Tag before "--" replaces it, so
    ''' unmuting can restore the same text. MuteSwitch mirrors the player's mute setting for other
    ''' code.
    ''' </summary>
    Private Sub ButMute_Click_1(sender As Object, e As EventArgs) Handles ButMute.Click
        Try
            If MediaPlayer1.settings.mute = True Then
                MediaPlayer1.settings.mute = False
                VolVal.Text = VolVal.Tag
                MuteSwitch = False
                ButMute.BackgroundImage = My.Resources.Lautsp
            Else
                MediaPlayer1.settings.mute = True
                VolVal.Tag = VolVal.Text
                VolVal.Text = "--"
                MuteSwitch = True
                ButMute.BackgroundImage = My.Resources.Mute
            End If
        Catch ex As Exception
            ' Err.Number is still set inside the Catch, so the message reports the numeric error
            ' code.
            Meldung("Error " & Err.Number.ToString & " in Press Mute Key", True)
        End Try
    End Sub

    Private Sub ButMute_MouseHover(sender As Object, e As EventArgs) Handles ButMute.MouseHover
        Cursor.Current = Cursors.Hand
        ButMute.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub ButMute_MouseLeave(sender As Object, e As EventArgs) Handles ButMute.MouseLeave
        Cursor.Current = Cursors.Default
        ButMute.FlatAppearance.BorderSize = 0
    End Sub

    ''' <summary>
    ''' Cursor.Current only lasts until the next mouse message, so MouseMove sets the hand cursor
    ''' again, as the hover handler does.
    ''' </summary>
    Private Sub ButMute_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ButMute.MouseMove
        Cursor.Current = Cursors.Hand
        ButMute.FlatAppearance.BorderSize = 1
    End Sub

    ''' <summary>
    ''' Returns the first drive letter from D to Z that is not in use, or "" when all of them are
    ''' taken. A, B and C are never returned.
    ''' </summary>
    Public Function NextAvailDrive() As String
        ' GetLogicalDrives returns entries such as "C:\" and "D:\". Joined, they become "C:\D:\",
        ' and a substring test on "X:" checks for each letter. For example, with C, D and E
        ' present, the loop stops at "F:".
        Dim Alldrives As String = Join(System.IO.Directory.GetLogicalDrives(), "")
        Dim sample As String = ""
        Dim code As Integer
        For code = Asc("D") To Asc("Z")
            If Not Alldrives.Contains(Chr(code) & ":") Then
                sample = Chr(code) + ":"
                Exit For
            End If
        Next
        Return sample
    End Function

    ''' <summary>
    ''' Resets the play button image on both this form and Dictate before ejecting. It then shrinks
    ''' the form back from video height to myHalfH, but only when it is exactly at VideoHeight.
    ''' </summary>
    Private Sub EE_Click(sender As Object, e As EventArgs) Handles EE.Click
        ButPlay.BackgroundImage = My.Resources.PLay3d2
        Dictate.ButPlay.BackgroundImage = My.Resources.PLay3d2
        PressEE()
        FileTrans = False
        If Me.Height = VideoHeight Then
            Me.Height = myHalfH
        End If
        NAussLoop.FlatAppearance.BorderColor = Color.DarkGray
    End Sub

    Private Sub EE_MouseHover(sender As Object, e As EventArgs) Handles EE.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub EE_MouseLeave(sender As Object, e As EventArgs) Handles EE.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub EE_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles EE.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Shows or hides the call-information labels. When SlMemory.Tag is "M", nothing changes.
    ''' </summary>
    Private Sub Setinfo(ein As Boolean)
        If SlMemory.Tag = "M" Then Exit Sub
        ' The panel is also blanked while GL2EE is visible, even for ein = True. BlankRecDispl
        ' (reached through EjectDev) makes GL2EE visible, so info stays hidden after an eject
        ' until GLswitch(True) hides it again.
        If ein = False Or GL2EE.Visible = True Then
            InfoPanel.BackgroundImage = My.Resources.mypbx10_logo_pelvovo
            TTRpic.Visible = False
            Richtpic.Visible = False
            InfoL.Visible = False
            InfoR.Visible = False
            LabTTA.Visible = False
            LabCaller.Visible = False
            LabCalled.Visible = False
            InfoID.Visible = False
            LabID.Visible = False
            SysStatus.Visible = False
        Else
            ' Level and direction pictures appear only in full mode, not when JustPlayer is set.
            If JustPlayer = False Then
                InfoL.Visible = True
                InfoR.Visible = True
                LabTTA.Visible = True
                TTRpic.Visible = True
                Richtpic.Visible = True
            End If
            LabCaller.Visible = True
            LabCalled.Visible = True
            InfoID.Visible = True
            LabID.Visible = True
            SysStatus.Visible = True
            InfoPanel.BackgroundImage = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Full eject sequence. The player is stopped first, and DoEvents lets the stop and the status
    ''' text take effect before any files are deleted or the displays are reset.
    ''' </summary>
    Private Sub PressEE()
        SnapFlag = False
        SysStatus.Text = "Clearing..."
        Cursor.Current = Cursors.WaitCursor
        MediaPlayer1.Ctlcontrols.stop()
        Application.DoEvents()
        ResetTafel()

        NotifyIcon1.Icon = My.Resources.PlEE01
        NotifyIcon1.Text = "pelvovo Player" & vbCr & "No Track"
        ' When AESflag is set, the file at myREC & OrgUrl.Text is removed. This must happen before
        ' EjectDev clears OrgUrl.Text, or the path would be lost. A failed delete is ignored and
        ' the eject continues.
        If AESflag Then
            Try
                If My.Computer.FileSystem.FileExists(myREC & OrgUrl.Text) = True Then
                    My.Computer.FileSystem.DeleteFile(myREC & OrgUrl.Text)
                End If
            Catch ex As Exception

            End Try
        End If
        LabEnc.Visible = False
        PlayRC.Visible = False
        MediaPlayer1.Visible = False
        inPause = False
        inPlay = False
        ' Selected is cleared if it was set, and the search controls are re-enabled in both cases.
        If Selected Then
            Selected = False
            EnableSuche()
        Else
            EnableSuche()
        End If
        EjectDev()
        ' A pending RCcom request clears itself and re-reads the records for the period in
        ' Period.Text, but only when that text is not empty.
        If RCcom Then
            RCcom = False
            Periode = Period.Text
            If Periode <> "" Then BrowseRecords()
        End If
        SysStatus.Text = ""
        ' jetztklar is a one-shot flag that deletes the file at ResourceURL.
        If jetztklar Then
            jetztklar = False
            Try
                If My.Computer.FileSystem.FileExists(ResourceURL) = True Then
                    My.Computer.FileSystem.DeleteFile(ResourceURL)
                    ' For a .wav file inside myREC, the matching .pcap beside it is deleted too.
                    If InStr(ResourceURL, myREC) > 0 Then
                        If InStr(ResourceURL, ".wav") > 0 Then
                            Dim mypcap As String
                            ' InStr gives the position of the dot in ".wav", and Mid keeps
                            ' everything up to and including that dot. For example, "C:\rec\a.wav"
                            ' becomes "C:\rec\a." & "pcap", which is "C:\rec\a.pcap".
                            mypcap = Mid(ResourceURL, 1, InStr(ResourceURL, ".wav")) & "pcap"
                            If My.Computer.FileSystem.FileExists(mypcap) = True Then
                                My.Computer.FileSystem.DeleteFile(mypcap)
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception

            End Try
        End If
        Cursor.Current = Cursors.Default

    End Sub
    Private Sub ResetTafel()

    End Sub

    ''' <summary>
    ''' Locks the search and list controls and sets SperrSuche. GLswitch reads that flag before
    ''' enabling menu items, and RescUeTimer_Tick reads it before refreshing.
    ''' </summary>
    Private Sub SperreSuche()
        MainLog.Enabled = False
        LBschoen.Enabled = False
        TagFilter.Enabled = False
        Period.Enabled = False
        AFilter.Enabled = False
        BFilter.Enabled = False
        InstantPlay.Enabled = False
        IOin.Enabled = False
        IOout.Enabled = False
        DateHeader.Enabled = False
        MLmall.Enabled = False
        MLdel1.Enabled = False
        MLauss1.Enabled = False
        MLcopy1.Enabled = False
        SperrSuche = True
        GlimSearch.Visible = False
        JustPlay.Enabled = False
        BrowseDir.Enabled = False
        BrowseFolder.Enabled = False
        UserSperre.Enabled = False
        ExportFlag = False
        ' Export is offered only when Konfig.AllowDecrCopy is checked and the form is not in
        ' JustPlayer mode.
        If Konfig.AllowDecrCopy.Checked Then
            If JustPlayer = False Then
                ExportFlag = True
            End If
        End If
        If ExportFlag Then
            Export.Visible = True
        Else
            Export.Visible = False
        End If
        '-----MyFav und SysM Flag-----
        If Konfig.MarkPersonal.Checked Then
            SMyFavList.Visible = True
        Else
            SMyFavList.Visible = False
        End If
        If Konfig.PublicMark.Checked Then
            SSysFlist.Visible = True
        Else
            SSysFlist.Visible = False
        End If
        TANtext.Enabled = False
        StoreTAN.Visible = False
    End Sub
    ''' <summary>
    ''' Reverses SperreSuche. Export and both favourite lists are always hidden here, whatever the
    ''' Konfig settings.
    ''' </summary>
    Private Sub EnableSuche()
        MainLog.Enabled = True
        LBschoen.Enabled = True
        TagFilter.Enabled = True
        Period.Enabled = True
        ' AFilter is usable only while MoreUser is visible.
        If MoreUser.Visible Then
            AFilter.Enabled = True
        Else
            AFilter.Enabled = False
        End If

        BFilter.Enabled = True
        InstantPlay.Enabled = True
        IOin.Enabled = True
        IOout.Enabled = True
        DateHeader.Enabled = True
        MLmall.Enabled = True
        MLdel1.Enabled = True
        MLauss1.Enabled = True
        MLcopy1.Enabled = True
        SperrSuche = False
        UserSperre.Enabled = True
        GlimSearch.Visible = True
        JustPlay.Enabled = True
        BrowseDir.Enabled = True
        BrowseFolder.Enabled = True
        MainLog.Focus()
        ExportFlag = False
        Export.Visible = False
        '-----MyFav und SysM Flag-----
        SMyFavList.Visible = False
        SSysFlist.Visible = False

        TANtext.Enabled = True
    End Sub

    ''' <summary>
    ''' Resets the whole playback display. On Error Resume Next lets each later reset step run even
    ''' if one of them fails.
    ''' </summary>
    Public Sub EjectDev()
        On Error Resume Next
        MediaPlayer1.Ctlcontrols.stop()
        Setinfo(False)
        ButPlay.FlatAppearance.BorderColor = Color.DarkGray
        GLButPlay.Visible = False
        GL2ButPlay.Visible = False
        NAussLoop.Enabled = False
        AussB1.Enabled = False
        AussB2.Enabled = False
        ' GLswitch(True) lights the stop marker and hides GL2EE, and BlankRecDispl below reverses
        ' both. The net result is the EE marker lit and the stop marker dark. Along the way,
        ' MLauss1 and MLdel1 are enabled unless SperrSuche is set.
        GLswitch(True)
        PlayerManualStop = True

        OrgUrl.Text = ""
        ActualClip = ""

        LabClear()

        ' The counters are first set to "00" and then overwritten with "--" below. Val("--") is 0,
        ' so the double-click and play handlers treat the list as empty.
        PlistCnt.Text = "00"
        RecCNT.Text = "00"
        Playlist(0) = "0"
        LabMinDur2.Visible = False
        LabMaxDur2.Visible = False
        DateLab.Visible = False
        RecCNT.Text = "--"
        PlistCnt.Text = "--"
        ' Maximum is set before Value, so 0 is always in range. Dictate's track bar is then copied
        ' from it.
        RecPosition2.Maximum = 10
        RecPosition2.Value = 0
        Dictate.TrackBar2.Value = RecPosition2.Value
        Timer1.Enabled = False
        T1FirstLoop = True
        LabCNTup.Text = "00:00"
        LabCNTdown.Text = "  00:00"
        BlankRecDispl()
        TTRpic.Visible = False
        RecCNT.Visible = False
        PlistCnt.Visible = False
        VumeterClear()
        DoAussLoop = False
        GLNAussLoop.Visible = False

        ClearAuss()
        ' The player is closed only after all displays and markers have been reset.
        MediaPlayer1.close()
        Richtpic.BackgroundImage = Nothing
    End Sub

    ''' <summary>
    ''' Empties the eight tags and then calls stellAussDa once for each SnapPointer value from 0 to
    ''' 3, which is four calls, one per A/B pair. SnapPointer is left at 0 for later code.
    ''' </summary>
    Private Sub ClearAuss()
        Auss1A.Tag = ""
        Auss1B.Tag = ""
        Auss2A.Tag = ""
        Auss2B.Tag = ""
        Auss3A.Tag = ""
        Auss3B.Tag = ""
        Auss4A.Tag = ""
        Auss4B.Tag = ""
        SnapPointer = 0
        Do
            stellAussDa()
            SnapPointer = SnapPointer + 1
        Loop Until SnapPointer > 3
        SnapPointer = 0
    End Sub

    Private Sub BlankRecDispl()
        Nminus.Text = ""
        NPlus.Text = ""
        Nstoric.Text = ""
        ButStop.FlatAppearance.BorderColor = Color.DarkGray
        GL2ButStop.Visible = False
        EE.FlatAppearance.BorderColor = MyColorON
        GL2EE.Visible = True
    End Sub
    ''' <summary>
    ''' With True, the stop marker is lit and the EE marker is dark. MLauss1 and MLdel1 are enabled
    ''' only while the search is not locked. With False, the stop marker goes dark and both menu
    ''' items are disabled. The EE marker and GL2EE are left as they are in that case.
    ''' </summary>
    Private Sub GLswitch(sw As Boolean)
        If sw Then
            ButStop.FlatAppearance.BorderColor = MyColorON
            GL2ButStop.Visible = True
            EE.FlatAppearance.BorderColor = Color.DarkGray
            GL2EE.Visible = False
            If SperrSuche Then Exit Sub
            MLauss1.Enabled = True
            MLdel1.Enabled = True
        Else
            ButStop.FlatAppearance.BorderColor = Color.DarkGray
            MLauss1.Enabled = False
            MLdel1.Enabled = False
            GL2ButStop.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs Playdump and then plays the entry that PlistCnt.Text points to. For example, "03" gives
    ''' Val 3, so Playlist(3) is played. "--" or "00" gives 0, and nothing is played.
    ''' </summary>
    Private Sub MainLog_DoubleClick(sender As Object, e As EventArgs) Handles MainLog.DoubleClick
        On Error Resume Next
        Playdump()
        If Val(PlistCnt.Text) = 0 Then Exit Sub
        ActualClip = Playlist(CInt(Val(PlistCnt.Text)))
        PressPlay()
        ButPlay.Select()
    End Sub


    Private Sub MainLog_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles MainLog.DrawItem
    End Sub

    ''' <summary>
    ''' OrgUrl is filled from the list only while RecCNT reads 0 (including "--") and exactly one
    ''' row is selected. StringDisplay then runs on that name.
    ''' </summary>
    Private Sub MainLog_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MainLog.SelectedIndexChanged
        StoreTAN.Visible = False
        If Val(RecCNT.Text) = 0 And MainLog.SelectedItems.Count = 1 Then
            OrgUrl.Text = MainLog.SelectedItems(0).ToString
            StringDisplay()
            If TanSupport Then StoreTAN.Visible = True
        End If

        If MainLog.Visible Then
            ' With several rows selected, the count is shown, for example "(3)". A single
            ' selection shows its size as FDim.Text followed by " kB".
            If MainLog.SelectedItems.Count > 1 Then
                LabMark.Text = "(" & MainLog.SelectedItems.Count.ToString & ")"
                LabProc.Text = "0"
                ManiStatus.Text = ""
            Else
                LabMark.Text = FDim.Text & " kB"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the .xml companion name for the current file and asks Http_Anfrage with "SX" for it
    ''' when no copy exists under MySHD. Any exception is ignored.
    ''' </summary>
    Private Sub checkhttpXML()
        Try
            Dim httpXML As String
            Dim pp As Integer = 0
            httpXML = OrgUrl.Text
            ' pp starts at 0, so ".wav" is tried first and ".mp3" only if ".wav" is absent.
            If pp = 0 Then pp = InStr(httpXML, ".wav")
            If pp = 0 Then pp = InStr(httpXML, ".mp3")
            If pp > 0 Then
                ' Cutting at the dot and adding "xml" turns "a.mp3" into "a.xml".
                httpXML = Mid(httpXML, 1, pp) & "xml"
                If My.Computer.FileSystem.FileExists(MySHD & httpXML) Then
                    Exit Sub
                Else
                    Http_Anfrage("SX", httpXML)
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same play sequence as MainLog_DoubleClick.
    ''' </summary>
    Private Sub LBschoen_DoubleClick(sender As Object, e As EventArgs) Handles LBschoen.DoubleClick
        On Error Resume Next
        Playdump()
        If Val(PlistCnt.Text) = 0 Then Exit Sub
        ActualClip = Playlist(CInt(Val(PlistCnt.Text)))
        PressPlay()
        ButPlay.Select()
    End Sub

    ''' <summary>
    ''' Mirrors the LBschoen selection onto MainLog.
    ''' </summary>
    Public Sub LBschoen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LBschoen.SelectedIndexChanged
        Try
            ' SCHflag suppresses exactly one selection event and clears itself.
            If SCHflag Then
                SCHflag = False
                Exit Sub
            End If
            ' Indices are copied one to one, so LBschoen and MainLog must hold the same items in
            ' the same order. Under Mono the bound MainLog selects row 0 again when its selection
            ' is cleared away from row 0, so it is cleared a second time, unheard, so that row 0 is
            ' not shown or requested from the player server in between.
            RemoveHandler MainLog.SelectedIndexChanged, AddressOf MainLog_SelectedIndexChanged
            MainLog.ClearSelected()
            MainLog.ClearSelected()
            AddHandler MainLog.SelectedIndexChanged, AddressOf MainLog_SelectedIndexChanged
            Dim I As Integer
            ' In a multi-select ListBox, each SelectedIndex assignment adds a row to the
            ' selection. Each assignment also raises MainLog_SelectedIndexChanged, because the
            ' handler has been attached again.
            For I = 0 To LBschoen.SelectedItems.Count - 1
                MainLog.SelectedIndex = LBschoen.SelectedIndices.Item(I)
            Next
        Catch ex As Exception
            ' Errors are appended to iPlay_Sys_Log.txt under Pfad, and the file is closed right
            ' away.
            FileOpen(99, Pfad & "iPlay_Sys_Log.txt", OpenMode.Append, OpenAccess.ReadWrite, OpenShare.Default)
            PrintLine(99, Now & " Error in LBs Selected Index changed " & Err.ToString)
            FileClose(99)
        End Try
    End Sub

    Private Sub MinButt_Click(sender As Object, e As EventArgs) Handles MinButt.Click
        WindowState = FormWindowState.Minimized
        ' Minim records that the window was minimised through this button.
        Minim = True
    End Sub

    Private Sub MinButt_MouseHover(sender As Object, e As EventArgs) Handles MinButt.MouseHover
        Cursor.Current = Cursors.Hand
        MinButt.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub MinButt_MouseLeave(sender As Object, e As EventArgs) Handles MinButt.MouseLeave
        Cursor.Current = Cursors.Default
        MinButt.FlatAppearance.BorderSize = 0
    End Sub

    Private Sub MinButt_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MinButt.MouseMove
        Cursor.Current = Cursors.Hand
        MinButt.FlatAppearance.BorderSize = 1
    End Sub

    Public Sub InstantPlay_Click(sender As Object, e As EventArgs) Handles InstantPlay.Click
        IPlay()
    End Sub
    Public Sub InstantPlay_MouseHover(sender As Object, e As EventArgs) Handles InstantPlay.MouseHover
        Cursor.Current = Cursors.Hand
        InstantPlay.FlatAppearance.BorderSize = 1
    End Sub

    Public Sub InstantPlay_MouseLeave(sender As Object, e As EventArgs) Handles InstantPlay.MouseLeave
        Cursor.Current = Cursors.Default
        InstantPlay.FlatAppearance.BorderSize = 0
    End Sub

    Public Sub InstantPlay_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles InstantPlay.MouseMove
        Cursor.Current = Cursors.Hand
        InstantPlay.FlatAppearance.BorderSize = 1
    End Sub

    ''' <summary>
    ''' Toggles instant-play mode based on InstantPlay.Tag. An empty tag means the mode is off.
    ''' </summary>
    Public Sub IPlay()
        Try
            If InstantPlay.Tag = "" Then
                InstantPlay.ForeColor = Color.GreenYellow
                PanelSource.Visible = False
                ' Saves the period and the tag filter text before overwriting them, so that
                ' leaving the mode can restore them.
                PerioTmp = Periode
                RadioClick("InstantPlay")
                InstantPlay.Tag = "1"
                InstantPlay.FlatAppearance.BorderColor = MyColorON
                MLcopy1.Visible = False
                MLauss1.Visible = False
                MLdel1.Visible = False
                DateHeader.Visible = False
                BFilter.Enabled = False
                Period.Enabled = False
                TagFilter.Enabled = False
                TagFilter.Tag = TagFilter.Text
                TagFilter.Text = ""
                SysStatus.Text = "Rescue Mode"
                IOin.BackgroundImage = My.Resources.hoerer_grau_in
                IOout.BackgroundImage = My.Resources.hoerer_grau_out
                ' IOdir "*" makes BrowseInstant match both call directions.
                IOdir = "*"
                DateHeader.Tag = ""
                AZex()
                IOin.Visible = False
                IOout.Visible = False
                ' The list is read once right away, and the timer then keeps refreshing it.
                BrowseInstant()
                RescUeTimer.Enabled = True
                JustPlay.Visible = False
                Archiv.Visible = False
                MyFavList.Visible = False
                SysFlist.Visible = False
                CopyMyToSys.Visible = False
                LastNR.Visible = False
                BFilter.Visible = False
                TagFilter.Visible = False
                BrowseRecords()
            Else
                ' Leaving the mode goes through Normlist.PerformClick. This branch does not clear
                ' InstantPlay.Tag itself.
                PanelSource.Visible = True
                InstantPlay.ForeColor = Color.Red
                RadioClick("Normlist")
                Normlist.Tag = ""
                Normlist.PerformClick()
                BFilter.Visible = True
                TagFilter.Visible = True
            End If
        Catch ex As Exception
            Meldung("Error " & Err.Number.ToString & " in Instant Play Mode", True)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the current month's recordings into MainLog, with the newest names first.
    ''' </summary>
    Public Sub BrowseInstant()
        Try
            ' Periode is a four-digit year, "_" and a two-digit month, so month 3 becomes "03".
            ' The folder under StoreRoot is created if missing, but files are read from
            ' Konfig.PlStorePath.Text.
            Periode = Now.Year.ToString("0000") & "_" & Now.Month.ToString("00")
            Dim di = New DirectoryInfo(StoreRoot & Periode)
            If di.Exists = False Then
                di.Create()
            End If
            Period.Text = Periode
            Dim infoBrowse As New System.IO.DirectoryInfo(Konfig.PlStorePath.Text & Periode & "\")
            Dim ZielD As String = "*"
            Dim AD As String = "*"
            Dim Mon As String = "*"
            '---Tag---
            Dim Day As String = Now.Day.ToString("00")
            ' The day of the month is overwritten with "*", so files from every day of the month
            ' match.
            Day = "*"
            '---Richtung---
            If IOdir <> "" Then
                AD = IOdir
            End If
            '---ZielD---
            If AFilter.Text = "" Then
                ZielD = "*"
            Else
                ZielD = AFilter.Text
            End If
            ' With every part set to a wildcard, the pattern is "*_*_*.*.*.wav". For example, an
            ' AFilter of "12" gives "*_*_12.*.*.wav".
            Dim fileFilter As String = "*_" & Day & "_" & ZielD & "." & AD & "." & Mon & ".wav"
            Dim fileListeWav() As System.IO.FileInfo = infoBrowse.GetFiles(fileFilter)

            If fileListeWav.Count <> 0 Then
                WavFlag = True
            Else
                WavFlag = False
            End If

            fileFilter = "*_" & Day & "_" & ZielD & "." & AD & "." & Mon & ".mp3"
            Dim fileListeMp3() As System.IO.FileInfo = infoBrowse.GetFiles(fileFilter)

            If fileListeMp3.Count <> 0 Then
                mp3Flag = True
            Else
                mp3Flag = False
            End If

            ' When MP3Butt is shown, its Tag overrides what was found on disk. "MP3" selects mp3,
            ' and anything else selects wav.
            If MP3Butt.Visible Then
                If MP3Butt.Tag = "MP3" Then
                    mp3Flag = True
                    WavFlag = False

                Else
                    mp3Flag = False

                    WavFlag = True
                End If
            End If
            ' If both formats exist and MP3Butt is hidden, wav wins.
            If WavFlag Then
                fileFilter = "*_" & Day & "_" & ZielD & "." & AD & "." & Mon & ".wav"
            Else
                fileFilter = "*_" & Day & "_" & ZielD & "." & AD & "." & Mon & ".mp3"
            End If
            Dim stackFileListe() As System.IO.FileInfo = infoBrowse.GetFiles(fileFilter)

            ' The list is rebound only when the file count changes. Files renamed or replaced
            ' without a change in count stay unlisted until the count differs.
            If stackFileListe.Count <> MainLog.Items.Count Then
                MainLog.DataSource = New List(Of String)(From filz In stackFileListe Order By filz.Name Descending Select filz.Name)
                LabEintr.Text = MainLog.Items.Count.ToString
            End If
            KeinFile()
        Catch ex As Exception
            Meldung("Error " & Err.Number.ToString & " browsing Instant Play", True)
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the instant-play list on each tick, except while SperreSuche has locked the search
    ''' controls.
    ''' </summary>
    Private Sub RescUeTimer_Tick(sender As Object, e As EventArgs) Handles RescUeTimer.Tick
        If SperrSuche = False Then
            BrowseInstant()
        End If
    End Sub
    Private Sub MyHelp_Click(sender As Object, e As EventArgs) Handles MyHelp.Click
        ' Opens the help menu just below the button, shifted 80 pixels to the left.
        ConHelp.Show(MyHelp, New Point(-80, MyHelp.Height))
    End Sub

    Private Sub MyHelp_MouseHover(sender As Object, e As EventArgs) Handles MyHelp.MouseHover
        Cursor.Current = Cursors.Hand
        MyHelp.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub MyHelp_MouseLeave(sender As Object, e As EventArgs) Handles MyHelp.MouseLeave
        Cursor.Current = Cursors.Default
        MyHelp.FlatAppearance.BorderSize = 0
    End Sub

    Private Sub MyHelp_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyHelp.MouseMove
        Cursor.Current = Cursors.Hand
        MyHelp.FlatAppearance.BorderSize = 1
    End Sub

    ''' <summary>
    ''' Starts, pauses or resumes playback.
    ''' </summary>
    Private Sub ButPlay_Click(sender As Object, e As EventArgs) Handles ButPlay.Click
        On Error Resume Next
        Dim CriticalSection As New Object
        SyncLock CriticalSection

            ' Clicks are ignored while the player is between states.
            If MediaPlayer1.playState = WMPPlayState.wmppsTransitioning Then Exit Sub

            ' From a stopped state, the playlist is rebuilt by Playdump and playback starts at
            ' entry 1. If PlistCnt reads 0, the click does nothing.
            If inPlay = False Then
                ButPlay.BackgroundImage = My.Resources.PLay3d2
                Dictate.ButPlay.BackgroundImage = My.Resources.PLay3d2
                Playdump()
                If Val(PlistCnt.Text) = 0 Then Exit Sub
                ActualClip = Playlist(1)
                PressPlay()
            Else
                ' RCSPause blocks a second pause or resume while one is running. Because of On
                ' Error Resume Next, an error in PressPause or PressPlay still reaches the line
                ' that clears the flag.
                If RCSPause Then Exit Sub
                RCSPause = True
                If inPause = False Then
                    ButPlay.BackgroundImage = My.Resources.Pause3d2
                    Dictate.ButPlay.BackgroundImage = My.Resources.Pause3d2
                    PressPause()
                Else
                    PressPlay()
                End If
                RCSPause = False
            End If
        End SyncLock
    End Sub

    Private Sub ButPlay_MouseHover(sender As Object, e As EventArgs) Handles ButPlay.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub ButPlay_MouseLeave(sender As Object, e As EventArgs) Handles ButPlay.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub ButPlay_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ButPlay.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub
End Class
