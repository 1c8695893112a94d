' Event handlers for the main form's record-browsing view: switching back to the normal call list,
' filtering by call direction and by file format, copying selected personal favourites into the
' public folder, and driving small status indicators such as the recording animation and the
' heartbeat label. Most click handlers set shared form fields (showDirflag, IOdir, formatTyp and
' the playback-mode flags) and control visibility first, then call BrowseRecords so the list is
' rebuilt with the new state. The hover, leave and move handlers only change the cursor and the
' border or text colour. Plessdir shrinks the form and then moves the title-bar buttons to the new
' right edge.
Imports System
Imports System.Threading
Imports System.Net.Sockets
Imports Microsoft.Win32
Imports System.Media
Imports System.Windows
Imports System.Security.Permissions
Imports System.Security.AccessControl

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts as a toggle. If the button is already lit (border colour equals MyColorON) and its Tag
    ''' is "1", the click only switches the list off and returns. In every other case it switches
    ''' the list on and resets the whole view to the normal list before browsing.
    ''' </summary>
    Private Sub Normlist_Click(sender As Object, e As EventArgs) Handles Normlist.Click
        If Normlist.FlatAppearance.BorderColor = MyColorON Then
            If Normlist.Tag = "1" Then
                Normlist.BackgroundImage = My.Resources.rufliste_inaktiv
                Normlist.Tag = ""
                showDirflag = False
                ' Returning here skips the reset and the BrowseRecords call below, so switching
                ' off changes nothing but the image, the Tag and showDirflag.
                Exit Sub
            Else
                ' This branch and the outer Else do the same thing, so an unlit button is always
                ' switched on, whatever its Tag holds.
                Normlist.BackgroundImage = My.Resources.rufliste_aktiv
                Normlist.Tag = "1"
                showDirflag = True
            End If
        Else
            Normlist.BackgroundImage = My.Resources.rufliste_aktiv
            Normlist.Tag = "1"
            showDirflag = True
        End If
        ' Clears the flags for the favourite, last-calls and player views so that BrowseRecords
        ' treats the request as the plain record list.
        FavPlay = False
        LastPlay = False
        mFavPlay = False
        JustPlayer = False
        ButFS1.Tag = ""
        ButFS1.Visible = True
        MainLog.Visible = False
        Period.Enabled = True
        JustSwitch()
        ' The cut-out, copy and delete buttons follow the Konfig check boxes each time the list is
        ' opened, so a settings change takes effect on the next click.
        If Konfig.AllCutOut.Checked = True Then
            MLauss1.Visible = True
        Else
            MLauss1.Visible = False
        End If
        If Konfig.AlCopy.Checked = True Then
            MLcopy1.Visible = True
        Else
            MLcopy1.Visible = False
        End If
        ' HttpView is only ever set to True here, never back to False.
        If BeAslave = True Then
            HttpView = True
        End If
        RadioClick("Normlist")
        If Konfig.NormAudio.Checked = True Then
            JustPlay.Visible = True
        End If
        If AllowBackup = True Then
            Archiv.Visible = True
        End If
        InstantPlay.Tag = ""
        If Konfig.AlDelete.Checked = True Then
            MLdel1.Visible = True
        Else
            MLdel1.Visible = False
        End If
        DateHeader.Visible = True
        BFilter.Enabled = True
        Period.Enabled = True
        TagFilter.Enabled = True
        ' The Tag holds a saved copy of the filter text. It is restored and then cleared, so a
        ' second call with nothing refilling the Tag leaves the filter text empty.
        TagFilter.Text = TagFilter.Tag
        TagFilter.Tag = ""
        SysStatus.Text = "Ready"
        IOin.Visible = True
        IOout.Visible = True
        RescUeTimer.Enabled = False
        ' Val reads only the leading number: "5" gives 5 and shows LastNR, while empty or
        ' non-numeric text gives 0 and hides it.
        If Val(Konfig.ShowLast.Text) > 0 Then
            LastNR.Visible = True
        Else
            LastNR.Visible = False
        End If
        If Konfig.MarkPersonal.Checked = True Then
            MyFavList.Visible = True
        Else
            MyFavList.Visible = False
        End If
        If Konfig.PublicMark.Checked = True Then
            SysFlist.Visible = True
        Else
            SysFlist.Visible = False
        End If
        ArchievEin = False
        Period.Visible = False
        S_Monat.Visible = False
        Period.Width = PWTB.Width
        ' PerioTmp and StoreRTtmp hold a period and storage root set aside elsewhere; an empty
        ' value keeps the current Periode or StoreRoot.
        If PerioTmp <> "" Then
            Periode = PerioTmp
        End If
        If StoreRTtmp <> "" Then
            StoreRoot = StoreRTtmp
        End If
        If Konfig.AllowInstantPlay.Checked = True Then
            InstantPlay.Visible = True
        End If
        If Konfig.NormAudio.Checked = True Then
            JustPlay.Visible = True
        End If
        If Konfig.AlDelete.Checked = True Then
            MLdel1.Visible = True
        Else
            MLdel1.Visible = False
        End If
        If Konfig.AllCutOut.Checked = True Then
            MLauss1.Visible = True
        Else
            MLauss1.Visible = False
        End If
        ' Both lists are unbound so that BrowseRecords fills them from scratch. Period.Text must
        ' be set before FillPeriod runs.
        MainLog.DataSource = Nothing
        LBschoen.DataSource = Nothing
        Period.Text = Periode
        Period.Visible = True
        FillPeriod()
        JustPlayer = False
        MainLog.Visible = False
        CopyMyToSys.Visible = False
        ' Resets the personal-favourites button to its unselected border colour, because this view
        ' is the normal list and not the favourites.
        MyFavList.FlatAppearance.BorderColor = Color.DarkGray
        BrowseRecords()
    End Sub

    Private Sub Normlist_MouseHover(sender As Object, e As EventArgs) Handles Normlist.MouseHover
        Windows.Forms.Cursor.Current = Cursors.Hand
    End Sub

    Private Sub Normlist_MouseLeave(sender As Object, e As EventArgs) Handles Normlist.MouseLeave
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub Normlist_MouseMove(sender As Object, e As MouseEventArgs) Handles Normlist.MouseMove
        Windows.Forms.Cursor.Current = Cursors.Hand
    End Sub

    '########################################################################################################################
    '# Markierte persönliche Favoriten in die öffentlichen Favoriten kopieren
    '#
    '########################################################################################################################
    Private Sub CopyMyToSys_Click_1(sender As Object, e As EventArgs) Handles CopyMyToSys.Click
        ' Copies each selected entry by its list text from the MyFAV location to the SysFAV
        ' location; both paths are built by plain string concatenation, so the prefixes must
        ' already end where the file name begins.
        Try
            ' With nothing selected the handler returns before touching the status text or
            ' rebuilding the list.
            If MainLog.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            Dim mFILE As String
            Dim fFILE As String
            ' SelectedItems is zero-based, so the one-based counter x is used for the status text
            ' and x - 1 is used for the index.
            For x = 1 To MainLog.SelectedItems.Count
                SysStatus.Text = Str(x) & " copy files"
                mFILE = MyFAV & MainLog.SelectedItems(x - 1).ToString
                fFILE = SysFAV & MainLog.SelectedItems(x - 1).ToString
                ' An entry already in the public list is kept as it is.
                If Not My.Computer.FileSystem.FileExists(fFILE) Then My.Computer.FileSystem.CopyFile(mFILE, fFILE)
                ' 1.ToString is applied first, giving "1". Val returns a Double, so the + adds
                ' numerically and the sum is written back as text: "3" becomes 4.
                LabProc.Text = Val(LabProc.Text) + 1.ToString
            Next
            BrowseRecords()
            SysStatus.Text = "Ready"
        Catch ex As Exception
            ' Any exception ends the loop. Files copied before the failure stay in the public
            ' folder, and the list is not refreshed.
            Meldung("Error " & Err.Number.ToString & " in copy personal to public favorite", True)
        End Try
    End Sub

    Private Sub CopyMyToSys_MouseHover(sender As Object, e As EventArgs) Handles CopyMyToSys.MouseHover
        Windows.Forms.Cursor.Current = Cursors.Hand
        CopyMyToSys.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub CopyMyToSys_MouseLeave(sender As Object, e As EventArgs) Handles CopyMyToSys.MouseLeave
        Windows.Forms.Cursor.Current = Cursors.Default
        CopyMyToSys.FlatAppearance.BorderSize = 0
    End Sub

    Private Sub CopyMyToSys_MouseMove(sender As Object, e As MouseEventArgs) Handles CopyMyToSys.MouseMove
        Windows.Forms.Cursor.Current = Cursors.Hand
        CopyMyToSys.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub IOin_Click_1(sender As Object, e As EventArgs) Handles IOin.Click
        ' IOdir holds one of "I", "O" or "*", where "*" means both directions. Clicking In while
        ' "I" is active falls back to "*". Otherwise it selects "I" and greys out the Out button,
        ' so only one direction can be chosen at a time.
        If IOdir = "I" Then
            IOdir = "*"
            IOin.Tag = ""
            IOin.BackgroundImage = My.Resources.hoerer_grau_in
        Else
            IOdir = "I"
            IOin.Tag = "I"
            IOout.Tag = ""
            IOout.BackgroundImage = My.Resources.hoerer_grau_out
            IOin.BackgroundImage = My.Resources.hoerer_gruen_IN
        End If
        BrowseRecords()
    End Sub

    Private Sub IOin_MouseHover(sender As Object, e As EventArgs) Handles IOin.MouseHover
        Windows.Forms.Cursor.Current = Cursors.Hand
        IOin.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub IOin_MouseLeave(sender As Object, e As EventArgs) Handles IOin.MouseLeave
        Windows.Forms.Cursor.Current = Cursors.Default
        IOin.FlatAppearance.BorderSize = 0
    End Sub

    Private Sub IOin_MouseMove(sender As Object, e As MouseEventArgs) Handles IOin.MouseMove
        Windows.Forms.Cursor.Current = Cursors.Hand
        IOin.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub IOout_Click_1(sender As Object, e As EventArgs) Handles IOout.Click
        ' Mirror of the In handler: Out while "O" gives "*", otherwise "O" with the In button
        ' greyed out.
        If IOdir = "O" Then
            IOdir = "*"
            IOout.Tag = ""
            IOout.BackgroundImage = My.Resources.hoerer_grau_out
        Else
            IOdir = "O"
            IOout.Tag = "O"
            IOin.Tag = ""
            IOin.BackgroundImage = My.Resources.hoerer_grau_in
            IOout.BackgroundImage = My.Resources.hoerer_gruen_out
        End If
        BrowseRecords()
    End Sub

    Private Sub IOout_MouseHover(sender As Object, e As EventArgs) Handles IOout.MouseHover
        Windows.Forms.Cursor.Current = Cursors.Hand
        IOout.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub IOout_MouseLeave(sender As Object, e As EventArgs) Handles IOout.MouseLeave
        Windows.Forms.Cursor.Current = Cursors.Default
        IOout.FlatAppearance.BorderSize = 0
    End Sub

    Private Sub IOout_MouseMove(sender As Object, e As MouseEventArgs) Handles IOout.MouseMove
        Windows.Forms.Cursor.Current = Cursors.Hand
        IOout.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub RecCNT_Click(sender As Object, e As EventArgs) Handles RecCNT.Click
        Gepinnt()
    End Sub

    Private Sub RecCNT_MouseHover(sender As Object, e As EventArgs) Handles RecCNT.MouseHover
        Windows.Forms.Cursor.Current = Cursors.Hand
        RecCNT.ForeColor = Color.GreenYellow
    End Sub

    Private Sub RecCNT_MouseLeave(sender As Object, e As EventArgs) Handles RecCNT.MouseLeave
        Windows.Forms.Cursor.Current = Cursors.Default
        RecCNT.ForeColor = Color.White
    End Sub

    Private Sub RecCNT_MouseMove(sender As Object, e As MouseEventArgs) Handles RecCNT.MouseMove
        Windows.Forms.Cursor.Current = Cursors.Hand
        RecCNT.ForeColor = Color.GreenYellow
    End Sub

    Private Sub Aussrec_Click(sender As Object, e As EventArgs) Handles Aussrec.Click
        NoteSchreiben()
    End Sub

    Private Sub Aussrec_MouseHover(sender As Object, e As EventArgs) Handles Aussrec.MouseHover
        Windows.Forms.Cursor.Current = Cursors.Hand
        Aussrec.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub Aussrec_MouseLeave(sender As Object, e As EventArgs) Handles Aussrec.MouseLeave
        Windows.Forms.Cursor.Current = Cursors.Default
        Aussrec.FlatAppearance.BorderSize = 0
    End Sub

    Private Sub Aussrec_MouseMove(sender As Object, e As MouseEventArgs) Handles Aussrec.MouseMove
        Windows.Forms.Cursor.Current = Cursors.Hand
        Aussrec.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub Ausspin2_Click(sender As Object, e As EventArgs) Handles Ausspin2.Click
        ' SnapPointer selects one of four A/B marker pairs and clears its Tags. For example, 2
        ' clears Auss3A and Auss3B. A value outside 0 to 3 clears nothing, but stellAussDa still
        ' runs and looping is still stopped.
        SnapFlag = True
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
        ' Clearing a marker pair also ends the loop playback and resets its indicator and button
        ' border, so no loop is left running over a cleared pair.
        DoAussLoop = False
        GLNAussLoop.Visible = False
        NAussLoop.FlatAppearance.BorderColor = Color.DarkGray
    End Sub

    Private Sub Ausspin2_MouseHover(sender As Object, e As EventArgs) Handles Ausspin2.MouseHover
        Windows.Forms.Cursor.Current = Cursors.Hand
        Ausspin2.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub Ausspin2_MouseLeave(sender As Object, e As EventArgs) Handles Ausspin2.MouseLeave
        Windows.Forms.Cursor.Current = Cursors.Default
        Ausspin2.FlatAppearance.BorderSize = 0
    End Sub

    Private Sub Ausspin2_MouseMove(sender As Object, e As MouseEventArgs) Handles Ausspin2.MouseMove
        Windows.Forms.Cursor.Current = Cursors.Hand
        Ausspin2.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub NAussLoop_Click(sender As Object, e As EventArgs) Handles NAussLoop.Click
        SwitchAussL()
    End Sub

    Private Sub NAussLoop_MouseHover(sender As Object, e As EventArgs) Handles NAussLoop.MouseHover
        Windows.Forms.Cursor.Current = Cursors.Hand
    End Sub

    Private Sub NAussLoop_MouseLeave(sender As Object, e As EventArgs) Handles NAussLoop.MouseLeave
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub NAussLoop_MouseMove(sender As Object, e As MouseEventArgs) Handles NAussLoop.MouseMove
        Windows.Forms.Cursor.Current = Cursors.Hand
    End Sub

    Private Sub MP3Butt_Click_1(sender As Object, e As EventArgs) Handles MP3Butt.Click
        ' formatTyp is 0 for the WAV button, 1 for MP3 and 2 for PCAP. Each format button shows
        ' only its own indicator, and only the PCAP button shows convertToWave.
        formatTyp = 1
        convertToWave.Visible = False
        WavGlimm.Visible = False
        mp3Glimm1.Visible = True
        PcapGlimm.Visible = False
        BrowseRecords()
    End Sub

    Private Sub MP3Butt_MouseHover(sender As Object, e As EventArgs) Handles MP3Butt.MouseHover
        Windows.Forms.Cursor.Current = Cursors.Hand
        MP3Butt.ForeColor = Color.GreenYellow
    End Sub

    Private Sub MP3Butt_MouseLeave(sender As Object, e As EventArgs) Handles MP3Butt.MouseLeave
        Windows.Forms.Cursor.Current = Cursors.Default
        MP3Butt.ForeColor = Color.White
    End Sub

    Private Sub MP3Butt_MouseMove(sender As Object, e As MouseEventArgs) Handles MP3Butt.MouseMove
        Windows.Forms.Cursor.Current = Cursors.Hand
        MP3Butt.ForeColor = Color.GreenYellow
    End Sub

    Private Sub iQMLink_Click_1(sender As Object, e As EventArgs) Handles iQMLink.Click
        ' The feature counts as enabled whenever a port is entered at all; the text is not checked
        ' to be a number. iQMLinkOK is set afterwards in both cases.
        If Konfig.iSSPort.Text = "" Then
            iQMEnabled = False
        Else
            iQMEnabled = True
        End If
        iQMLinkOK = True
    End Sub

    '#######################################################################################################################################################
    '# HTTP Server prüfung
    '#
    '#######################################################################################################################################################
    Private Sub SRVtry_Click(sender As Object, e As EventArgs) Handles SRVtry.Click
        ' rEnabled needs three things: the server check box ticked, a nonzero port, and a nonzero
        ' Val of the address text. Val reads only leading digits, so an address beginning with
        ' digits passes, while a host name starting with a letter gives 0 and disables it.
        If Konfig.HttpServer.Checked = True Then
            If Val(Konfig.PortServer.Text) = 0 Then
                rEnabled = False
            Else
                rEnabled = True
            End If
            If Val(Konfig.IPserver.Text) = 0 Then
                rEnabled = False
            End If
        Else
            rEnabled = False
        End If
        ' The button is only shown and made transparent when enabled; nothing here hides it when
        ' rEnabled is False.
        If rEnabled = True Then
            SRVtry.Visible = True
            SRVtry.BackColor = Color.Transparent
        End If
        ' rLinkOK is set whether or not the check succeeded.
        rLinkOK = True
    End Sub

    Private Sub SRVtry_MouseHover(sender As Object, e As EventArgs) Handles SRVtry.MouseHover
        Windows.Forms.Cursor.Current = Cursors.Hand
        SRVtry.ForeColor = Color.GreenYellow
    End Sub

    Private Sub SRVtry_MouseLeave(sender As Object, e As EventArgs) Handles SRVtry.MouseLeave
        Windows.Forms.Cursor.Current = Cursors.Default
        SRVtry.ForeColor = Color.White
    End Sub

    Private Sub SRVtry_MouseMove(sender As Object, e As MouseEventArgs) Handles SRVtry.MouseMove
        Windows.Forms.Cursor.Current = Cursors.Hand
        SRVtry.ForeColor = Color.GreenYellow
    End Sub

    ''' <summary>
    ''' Each tick moves RMovePos through 1, 2, 3, 0 and shows the matching frame while ChinRec
    ''' counts more than zero. When the count drops to 0, the cycle still runs until RMovePos
    ''' returns to 0. Example: at 3 with ChinRec 0, the position wraps to 0 and shows Player1, and
    ''' the next tick does nothing, so the animation always stops on Player1.
    ''' </summary>
    Private Sub RecTimer_Tick(sender As Object, e As EventArgs) Handles RecTimer.Tick
        Try
            If Val(ChinRec.Text) > 0 Or RMovePos <> 0 Then
                RMovePos = RMovePos + 1
                If RMovePos > 3 Then
                    RMovePos = 0
                End If
                Select Case RMovePos
                    Case 1
                        RecSymb.BackgroundImage = My.Resources.Player4
                    Case 2
                        RecSymb.BackgroundImage = My.Resources.Player3
                    Case 3
                        RecSymb.BackgroundImage = My.Resources.Player5
                    Case Else
                        RecSymb.BackgroundImage = My.Resources.Player1
                End Select
            End If
        Catch EX As Exception
            ' Errors are swallowed and the tick is skipped; the next tick tries again.
            Exit Sub
        End Try
    End Sub

    Private Sub Hertzschlag_Tick(sender As Object, e As EventArgs) Handles Hertzschlag.Tick

        ' Acts as a one-shot timer: it disables itself and clears the heartbeat text, so the label
        ' goes blank one interval after the code that enabled the timer last ran.
        Hertzschlag.Enabled = False
        Heartbeat.Text = ""

    End Sub

    Private Sub PcapButt_Click(sender As Object, e As EventArgs) Handles PcapButt.Click
        formatTyp = 2
        WavGlimm.Visible = False
        mp3Glimm1.Visible = False
        PcapGlimm.Visible = True
        convertToWave.Visible = True
        BrowseRecords()
    End Sub

    Private Sub PcapButt_MouseHover(sender As Object, e As EventArgs) Handles PcapButt.MouseHover
        Windows.Forms.Cursor.Current = Cursors.Hand
        PcapButt.ForeColor = Color.GreenYellow
    End Sub

    Private Sub PcapButt_MouseLeave(sender As Object, e As EventArgs) Handles PcapButt.MouseLeave
        Windows.Forms.Cursor.Current = Cursors.Default
        PcapButt.ForeColor = Color.White
    End Sub

    Private Sub PcapButt_MouseMove(sender As Object, e As MouseEventArgs) Handles PcapButt.MouseMove
        Windows.Forms.Cursor.Current = Cursors.Hand
        PcapButt.ForeColor = Color.GreenYellow
    End Sub

    Private Sub WavButt_Click(sender As Object, e As EventArgs) Handles WavButt.Click
        formatTyp = 0
        convertToWave.Visible = False
        WavGlimm.Visible = True
        mp3Glimm1.Visible = False
        PcapGlimm.Visible = False
        BrowseRecords()
    End Sub

    Private Sub WavButt_MouseHover(sender As Object, e As EventArgs) Handles WavButt.MouseHover
        Windows.Forms.Cursor.Current = Cursors.Hand
        WavButt.ForeColor = Color.GreenYellow
    End Sub

    Private Sub WavButt_MouseLeave(sender As Object, e As EventArgs) Handles WavButt.MouseLeave
        Windows.Forms.Cursor.Current = Cursors.Default
        WavButt.ForeColor = Color.White
    End Sub

    Private Sub WavButt_MouseMove(sender As Object, e As MouseEventArgs) Handles WavButt.MouseMove
        Windows.Forms.Cursor.Current = Cursors.Hand
        WavButt.ForeColor = Color.GreenYellow
    End Sub

    Private Sub LessDir_Click(sender As Object, e As EventArgs) Handles LessDir.Click
        ' Tag "1" marks the reduced layout. A click in that state restores it through LessAudio
        ' and shows PlessCDR again only when ARecDetz is checked; otherwise the form is reduced
        ' through Plessdir.
        If LessDir.Tag = "1" Then
            LessDir.Tag = ""
            LessAudio()
            If Konfig.ARecDetz.Checked Then
                PlessCDR.Visible = True
            End If
        Else
            Plessdir()
        End If
    End Sub

    Private Sub Plessdir()
        LessDir.Tag = "1"
        ' With PlessVolume.Tag "1" the width becomes myNurPl. Otherwise the form is cut at the
        ' left edge of myhH, which hides everything from that control rightwards.
        If PlessVolume.Tag = "1" Then
            Me.Width = myNurPl
        Else
            Me.Width = myhH.Location.X
        End If
        ' The toggle button is placed flush with the new right edge, one pixel further out, so it
        ' stays reachable after the shrink.
        LessDir.Location = New Point(Me.Width - LessDir.Width + 1, LessDir.Location.Y)
        ' PlessCDR.Tag is set before LessRecord runs, and PlessCDR is hidden after it.
        PlessCDR.Tag = "1"
        LessRecord()
        PlessCDR.Visible = False
        ' These positions must be set after Width has changed. The buttons sit 32, 62, 92, 122 and
        ' 155 pixels in from the right; at Width 800, ExitBut lands at x 768 and GoKonfig at 678.
        ExitBut.Location = New Point(Width - 32, 7)
        MinButt.Location = New Point(Width - 62, 7)
        MyHelp.Location = New Point(Width - 92, 7)
        GoKonfig.Location = New Point(Width - 122, 7)
        UserSperre.Location = New Point(Width - 155, 6)
    End Sub

    Private Sub convertToWave_Click(sender As Object, e As EventArgs) Handles convertToWave.Click
        ' This button is only made visible by the PCAP format handler, so this call is only
        ' reached while formatTyp is 2.
        CopyUndPaste(3)
    End Sub
End Class
