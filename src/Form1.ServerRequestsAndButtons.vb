' Handles the player form's buttons, hover effects and menu choices, and sends player requests to
' a server. Http_Anfrage is the request path. It checks rLinkOK and FileTrans, sets HttpJob or
' FileTrans, sends a "Player:" command through rSendToServer and starts htttpTimeOut. It then
' pumps the message queue until that flag is cleared, either by other code or by
' htttpTimeOut_Tick. httpTimer_Tick polls rArbeitsbuffer and passes pending items to LeseHTTP, and
' it can run during that wait. Toggles keep their state in Tag strings or shared fields such as
' FavPlay, SMyVol and TransS; other handlers store the current clip as a favorite or export it.
Imports System.Runtime.InteropServices
Imports AxWMPLib
Imports ColorSlider
Imports CoreAudioApi
Imports System.DirectoryServices
Imports System.Security.Permissions
Imports System.IO
Imports System.Drawing
Imports System.IO.Ports
Imports System.Net.Sockets


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches between the system favorites list and the normal list, with FavPlay choosing the
    ''' direction. Leaving it selects "Normlist", calls JustSwitch and sets the visibility of the
    ''' cut and copy items from the Konfig check boxes. HttpView comes back on only when BeAslave is
    ''' set. Entering it first clicks MyFavList or LastNR if their modes (mFavPlay, LastPlay) are
    ''' active, then hides both items and turns HttpView off.
    ''' </summary>
    Private Sub SysFlist_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SysFlist.Click
        Try


            If FavPlay Then
                RadioClick("Normlist")
                FavPlay = False
                JustSwitch()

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

                If BeAslave Then HttpView = True

            Else
                If mFavPlay Then
                    MyFavList.PerformClick()
                End If
                If LastPlay Then
                    LastNR.PerformClick()
                End If


                RadioClick("SysFlist")
                FavPlay = True

                LabMark.Text = ""
                SysFlist.FlatAppearance.BorderColor = MyColorON
                MLauss1.Visible = False
                MLcopy1.Visible = False
                HttpView = False

            End If


        Catch ex As Exception
            ' Err.Number holds the number of the exception caught here, so the message names the
            ' failure that stopped the switch.
            Meldung("Error " & Err.Number.ToString & " in switch to system favorid Tracks", True)
        End Try

        ' Called outside the Try, so the list is refreshed even after a caught error; an exception
        ' from BrowseRecords itself is not handled here.
        BrowseRecords()
    End Sub

    ''' <summary>
    ''' These hover handlers and the ones for the other buttons below only show the hand cursor over
    ''' the control and restore the default on leave. MouseMove repeats the setting because
    ''' Cursor.Current lasts only until the next mouse message.
    ''' </summary>
    Private Sub SysFlist_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles SysFlist.MouseHover

        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub SysFlist_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SysFlist.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub SysFlist_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SysFlist.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub


    ''' <summary>
    ''' Sends one request, built from Job and, for most jobs, param, and blocks the caller until the
    ''' reply or the timeout clears the wait flag. TN, TL and TA send and return at once without
    ''' waiting. Unknown Job values send nothing but still start the timeout.
    ''' </summary>
    Public Sub Http_Anfrage(ByVal Job As String, ByVal param As String)

        Try

            ' With no link, nothing is sent and the cursor is left as it was.
            If rLinkOK = False Then

                Exit Sub
            End If
            ' While a file load is pending, new requests are dropped; because this method waits in
            ' DoEvents, a call from another event handler during that wait ends here.
            If FileTrans Then
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            ' Both flags are reset before each request, and each case sets only the one it will
            ' wait on.
            HttpJob = False
            FileTrans = False

            Select Case Job

                Case "SP" ' Play File
                    HttpJob = True
                    rSendToServer("Player:SP" + param)
                ' A file is requested only when a zero-length file of that name already exists in
                ' MySHD. If it is missing or has content, no flag is set, so the wait loop below
                ' ends at once.
                Case "SF"
                    If My.Computer.FileSystem.FileExists(MySHD + param) = True Then
                        If My.Computer.FileSystem.GetFileInfo(MySHD + param).Length = 0 Then
                            SysStatus.Text = "Loading..."
                            FileTrans = True
                            rSendToServer("Player:SF" + param)
                        End If
                    End If
                Case "SL" ' Directorie
                    HttpJob = True
                    rSendToServer("Player:SL" + Konfig.PlStorePath.Text)
                Case "SD" ' Directory List with filter
                    ' Closes the player before every file in MySHD is deleted, so the open clip's
                    ' file is not in use when the folder is emptied for the new listing.
                    MediaPlayer1.close()
                    For Each datei As String In My.Computer.FileSystem.GetFiles(MySHD)
                        My.Computer.FileSystem.DeleteFile(datei)
                    Next

                    HttpJob = True
                    ' Pads or cuts Period.Text to exactly 7 characters and adds "_", writing the
                    ' result back to the box. "ab" becomes "ab" plus five spaces plus "_".
                    ' Applying it again to that 8-character text keeps the first 7 characters and
                    ' adds "_", which gives the same value.
                    Period.Text = Mid(Period.Text + Space(7), 1, 7) + "_"

                    Dim E1 As String
                    Dim E2 As String

                    ' A TagFilter that Val reads as 0, including empty or non-numeric text,
                    ' becomes the wildcard "??" part. Otherwise the text is used as typed: "05"
                    ' gives "05_????_", not "5_????_".
                    If Val(TagFilter.Text) = 0 Then
                        E1 = "??_????_"
                    Else
                        E1 = TagFilter.Text + "_????_"
                    End If


                    ' AFilter is trimmed on both sides. Empty text matches everything; " x " gives
                    ' "x*". Together with Period "ab" and an empty TagFilter, the command is
                    ' "Player:SD" + "ab     _" + "??_????_" + "x*".
                    If LTrim(RTrim(AFilter.Text)) = "" Then
                        E2 = "*"
                    Else
                        E2 = LTrim(RTrim(AFilter.Text)) + "*"
                    End If
                    rSendToServer("Player:SD" + Period.Text + E1 + E2)
                Case "SX"
                    HttpJob = True
                    rSendToServer("Player:SX" + param)

                Case "SI"
                    HttpJob = True
                    rSendToServer("Player:SI" + param)
                ' These three jobs skip the timeout and the wait, so the cursor is reset here
                ' because the code after the Select is not reached.
                Case "TN"
                    rSendToServer("Player:TN" + param)
                    Cursor = Cursors.Default
                    Exit Sub
                Case "TL"
                    rSendToServer("Player:TL" + param)
                    Cursor = Cursors.Default
                    Exit Sub
                Case "TA"
                    rSendToServer("Player:TA" + param)
                    Cursor = Cursors.Default
                    Exit Sub

            End Select

            ' Started for every job that reaches this point, including SF calls that sent nothing;
            ' the timer stays running until its own Tick disables it.
            htttpTimeOut.Enabled = True

            ' Only SF sets FileTrans, so it decides which flag to wait on. Both loops run on the
            ' UI thread, and timer ticks and replies are handled only through DoEvents.
            If FileTrans Then

                ' Waits by pumping the message queue until the reply handler clears FileTrans or
                ' htttpTimeOut fires once.
                While FileTrans
                    Application.DoEvents()

                End While

            Else
                ' If HttpJob was never set, for example for an unknown Job, this loop ends at
                ' once.
                While HttpJob

                    Application.DoEvents()
                End While

            End If

            Cursor = Cursors.Default

        Catch ex As Exception

            ' Clearing both flags after a failure stops the FileTrans check at the top from
            ' blocking every later request.
            Cursor = Cursors.Default
            FileTrans = False
            HttpJob = False
        End Try


    End Sub

    Private Sub htttpTimeOut_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles htttpTimeOut.Tick
        ' Ends a pending HttpJob or file wait and stops itself, so the timeout fires at most once
        ' per request.
        HttpJob = False
        FileTrans = False
        htttpTimeOut.Enabled = False

    End Sub

    ''' <summary>
    ''' Calls LeseHTTP only when the work buffer holds items. Because Http_Anfrage pumps messages,
    ''' this tick also runs while a request is waiting.
    ''' </summary>
    Private Sub httpTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles httpTimer.Tick
        If rArbeitsbuffer.Items.Count > 0 Then
            LeseHTTP()
        End If

    End Sub


    ''' <summary>
    ''' GlimKeyw's visibility decides the direction; both controls are shown or hidden together, and
    ''' the border colour marks the state.
    ''' </summary>
    Private Sub Keyw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Keyw.Click
        If Not GlimKeyw.Visible Then
            GlimKeyw.Visible = True
            Gl2Keyw.Visible = True
            Keyw.FlatAppearance.BorderColor = MyColorON
        Else
            GlimKeyw.Visible = False
            Gl2Keyw.Visible = False
            Keyw.FlatAppearance.BorderColor = Color.DarkGray
        End If

    End Sub


    ''' <summary>
    ''' The chosen user name becomes AFilter, which the SD request uses as the name prefix before
    ''' "*". The list is then reloaded.
    ''' </summary>
    Private Sub MoreUser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoreUser.SelectedIndexChanged
        AFilter.Text = MoreUser.Text
        BrowseRecords()
    End Sub

    Private Sub MoreUser_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MoreUser.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub MoreUser_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MoreUser.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub MoreUser_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MoreUser.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub ExitRecorder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitRecorder.Click
        ' Works only when RecLinkStatus is exactly 1.
        If RecLinkStatus <> 1 Then Exit Sub
        Dim answer As MsgBoxResult
        answer = MsgBox("Stop the Recorder?", MsgBoxStyle.YesNo, "STOP RECORDING SERVER!")
        ' From here on, a failure in SendToServer is ignored without a message.
        On Error Resume Next
        If (answer = MsgBoxResult.Yes) Then SendToServer("Player:STOPRECORDER")
    End Sub

    Private Sub ExitRecorder_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitRecorder.MouseHover
        Cursor.Current = Cursors.Hand
        ExitRecorder.FlatAppearance.BorderSize = 1

    End Sub

    Private Sub ExitRecorder_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitRecorder.MouseLeave
        Cursor.Current = Cursors.Default
        ExitRecorder.FlatAppearance.BorderSize = 0
    End Sub

    Private Sub ExitRecorder_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ExitRecorder.MouseMove
        Cursor.Current = Cursors.Hand
        ExitRecorder.FlatAppearance.BorderSize = 1
    End Sub

    ''' <summary>
    ''' Centres the balance at 50/50, sets the total to 100 and marks the maximum mode with Tag
    ''' "100", which myVol_Click clears. The balance is applied before the player volume, and the
    ''' sound is unmuted through ButMute if muted.
    ''' </summary>
    Private Sub MaxVol_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaxVol.Click
        LeftVolume2.Value = 50
        Volsumme2.Value = 100
        RightVolume2.Value = 50
        MaxVol.Tag = "100"
        VolVal.Text = "0"
        leftVal.Text = "0"
        RightVal.Text = "0"
        Set_Balance()
        MediaPlayer1.settings.volume = Volsumme2.Value
        If MuteSwitch Then ButMute.PerformClick()
        ROnOff.BackgroundImage = My.Resources.Lautsp
        LOnOff.BackgroundImage = My.Resources.Lautsp
    End Sub

    Private Sub MaxVol_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaxVol.MouseHover
        Cursor.Current = Cursors.Hand
        MaxVol.ForeColor = Color.GreenYellow
    End Sub

    Private Sub MaxVol_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaxVol.MouseLeave
        Cursor.Current = Cursors.Default
        MaxVol.ForeColor = Color.White
    End Sub

    Private Sub MaxVol_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MaxVol.MouseMove
        Cursor.Current = Cursors.Hand
        MaxVol.ForeColor = Color.GreenYellow
    End Sub

    ''' <summary>
    ''' Leaves the maximum mode and applies the personal preset through SetMyVolume, then unmutes if
    ''' needed.
    ''' </summary>
    Private Sub myVol_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles myVol.Click
        SMyVol = True
        MaxVol.Tag = ""
        SetMyVolume()
        If MuteSwitch Then ButMute.PerformClick()

    End Sub

    Private Sub myVol_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles myVol.MouseHover
        Cursor.Current = Cursors.Hand
        myVol.ForeColor = Color.GreenYellow
    End Sub

    Private Sub myVol_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles myVol.MouseLeave
        Cursor.Current = Cursors.Default
        myVol.ForeColor = Color.White
    End Sub

    Private Sub myVol_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles myVol.MouseMove
        Cursor.Current = Cursors.Hand
        myVol.ForeColor = Color.GreenYellow
    End Sub

    ''' <summary>
    ''' Saves the current total, left and right slider values as the personal preset, then applies
    ''' it at once.
    ''' </summary>
    Private Sub SetmyVol_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetmyVol.Click
        SMyVol = True
        MyVolVal = Volsumme2.Value
        MyleftVal = LeftVolume2.Value
        MyRightVal = RightVolume2.Value
        SetMyVolume()

    End Sub

    Private Sub SetmyVol_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetmyVol.MouseHover
        Cursor.Current = Cursors.Hand
        SetmyVol.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub SetmyVol_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetmyVol.MouseLeave
        Cursor.Current = Cursors.Default
        SetmyVol.FlatAppearance.BorderSize = 0
    End Sub

    Private Sub SetmyVol_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SetmyVol.MouseMove
        Cursor.Current = Cursors.Hand
        SetmyVol.FlatAppearance.BorderSize = 1
    End Sub

    ''' <summary>
    ''' Dispatches on the clicked item's Name; items other than "Help" and "About" do nothing.
    ''' </summary>
    Private Sub ConHelp_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ConHelp.ItemClicked
        Select Case e.ClickedItem.Name
            Case "Help"
                hilfeaufrufen()
            Case "About"
                Info()

        End Select
    End Sub

    ''' <summary>
    ''' Shows the Edition, Version and Build strings together with Application.ProductVersion.
    ''' </summary>
    Private Sub Info()

        MsgBox("Voice Recording Player " + vbNewLine + "(c) pelvovo AG Musterstadt Germany " + vbNewLine + "Edition " _
            + Edition + vbNewLine + "Version " + Version + vbNewLine + "Build " + Build + vbNewLine + "Assemblies " + Application.ProductVersion, MsgBoxStyle.OkOnly, "Info - pelvovo Player")
    End Sub

    Private Sub hilfeaufrufen()

        ' If the help page cannot be opened, the error is ignored silently.
        On Error Resume Next
        Process.Start("http://help.example/index.php?title=Reference10:Player_Voice_Recording")
    End Sub

    Private Sub PlessCDR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlessCDR.Click
        ' Ignored in JustPlayer mode. Otherwise Tag switches between "" and "1", and LessRecord is
        ' called after the change.
        If JustPlayer Then Exit Sub
        If PlessCDR.Tag = "" Then
            PlessCDR.Tag = "1"
        Else
            PlessCDR.Tag = ""
        End If

        LessRecord()
    End Sub

    Private Sub PlessCDR_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlessCDR.MouseHover
        Cursor.Current = Cursors.Hand

    End Sub

    Private Sub PlessCDR_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlessCDR.MouseLeave
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub PlessCDR_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PlessCDR.MouseMove
        Cursor.Current = Cursors.Hand

    End Sub

    Private Sub SlMemory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SlMemory.Click
        ' Tag "M" means the memory panel is open. The button moves to the right edge of StrichO,
        ' and PanMem takes the button's Y and height.
        If SlMemory.Tag = "" Then
            SlMemory.Tag = "M"
            ' The Y value comes from a Double division converted to Integer. With StrichU at Y 300
            ' and height 2, PlessVolume at Y 100 and a button height of 40, it is (302 - 100 - 40)
            ' / 2 = 81.
            SlMemory.Location = New Point(StrichO.Location.X + StrichO.Width - SlMemory.Width, (StrichU.Location.Y + StrichU.Height - PlessVolume.Location.Y - SlMemory.Height) / 2)
            PanMem.Location = New Point(0, SlMemory.Location.Y)
            PanMem.Height = SlMemory.Height
        Else
            SlMemory.Tag = ""
            ' Closing moves PanMem off the visible area at X -500. The button goes back to X 0
            ' with the same Y formula, and Setinfo(True) is called.
            PanMem.Location = New Point(-500, 10)
            SlMemory.Location = New Point(0, (StrichU.Location.Y + StrichU.Height - PlessVolume.Location.Y - SlMemory.Height) / 2)
            Setinfo(True)
        End If

    End Sub

    Private Sub SlMemory_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles SlMemory.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub SlMemory_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SlMemory.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub SlMemory_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SlMemory.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub GoKonfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GoKonfig.Click
        ' The menu opens in screen coordinates: the form's X plus MinButt's X minus 80, and the
        ' form's Y plus 40 plus the header height.
        ContSetup.Show(Me.Location.X + MinButt.Location.X - 80, Me.Location.Y + 40 + RHeader.Height)

    End Sub

    Friend Sub ContSetup_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContSetup.ItemClicked
        Select Case e.ClickedItem.Name
            Case "Setup"
                oeffnesetup()

            Case "Beep3"
                ' Toggles the Beep3 check mark and sets BeepButt's colour to match; BeepButt stays
                ' hidden in both branches.
                If Beep3.Checked Then
                    Beep3.Checked = False
                    BeepButt.ForeColor = Color.White
                    BeepButt.Visible = False


                Else
                    Beep3.Checked = True
                    BeepButt.ForeColor = MyColorON
                    BeepButt.Visible = False
                End If
            Case "Transcription"
                ' A negative TraChannel forces TransS to True first, so the toggle below always
                ' leaves it False. For example, with TraChannel -1, TransS becomes True and is
                ' then switched to False before Transschalten runs.
                If TraChannel < 0 Then TransS = True
                If TransS = False Then
                    TransS = True
                Else
                    TransS = False

                End If
                Transschalten()

        End Select
    End Sub

    Private Sub Looping1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Looping1.Click
        ' Tag "1" means looping is on; the background image shows the state.
        If Looping1.Tag = "1" Then
            Looping1.Tag = ""
            Looping1.BackgroundImage = My.Resources.LoopAus01
        Else
            Looping1.Tag = "1"
            Looping1.BackgroundImage = My.Resources.LoopEin01
        End If

    End Sub

    Private Sub Looping1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Looping1.MouseHover
        Cursor.Current = Cursors.Hand
        Looping1.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub Looping1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Looping1.MouseLeave
        Cursor.Current = Cursors.Default
        Looping1.FlatAppearance.BorderSize = 0

    End Sub

    Private Sub Looping1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Looping1.MouseMove
        Cursor.Current = Cursors.Hand
        Looping1.FlatAppearance.BorderSize = 1

    End Sub

    Private Sub SMyFavList_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SMyFavList.Click 'Mfav
        ' Adds the current clip to the personal favorites. It creates a file named after
        ' ActualClip in MyFAV that holds the clip name as one line. If that file exists, nothing
        ' is written, so a clip is never added twice.
        Try
            Dim filePHD As String = MyFAV + ActualClip
            Dim info As New IO.FileInfo(filePHD)
            Dim fn As Integer
            If Not (info.Exists) Then 'create file
                ' File number 99 is shared with the system-favorites handler and is closed before
                ' it is opened again.
                fn = 99
                FileClose(fn)
                FileOpen(fn, filePHD, OpenMode.Append, OpenAccess.ReadWrite)
                PrintLine(fn, ActualClip)
                FileClose(fn)
            End If

        Catch ex As Exception
            Meldung("Error " & Err.Number.ToString & " in Write myFavorite", True)
        End Try
    End Sub

    Private Sub SMyFavList_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles SMyFavList.MouseHover
        Cursor.Current = Cursors.Hand
        SMyFavList.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub SMyFavList_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SMyFavList.MouseLeave
        Cursor.Current = Cursors.Default
        SMyFavList.FlatAppearance.BorderSize = 0
    End Sub

    Private Sub SMyFavList_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SMyFavList.MouseMove
        Cursor.Current = Cursors.Hand
        SMyFavList.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub SSysFlist_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSysFlist.Click 'Mfav
        ' Same as the personal favorite handler, but the file goes to SysFAV.
        Try
            Dim filePHD As String = SysFAV + ActualClip
            Dim info As New IO.FileInfo(filePHD)
            Dim fn As Integer
            If Not (info.Exists) Then 'create file
                fn = 99
                FileClose(fn)
                FileOpen(fn, filePHD, OpenMode.Append, OpenAccess.ReadWrite)
                PrintLine(fn, ActualClip)
                FileClose(fn)
            End If

        Catch ex As Exception
            Meldung("Error " & Err.Number.ToString & " in Write system Favorite", True)
        End Try
    End Sub

    Private Sub SSysFlist_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles SSysFlist.MouseHover
        Cursor.Current = Cursors.Hand
        SSysFlist.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub SSysFlist_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SSysFlist.MouseLeave
        Cursor.Current = Cursors.Default
        SSysFlist.FlatAppearance.BorderSize = 0
    End Sub

    Private Sub SSysFlist_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SSysFlist.MouseMove
        Cursor.Current = Cursors.Hand
        SSysFlist.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub Export_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Export.Click
        ' Playback is stopped before the copy, and the folder dialog starts at BrowseDir.
        PressStop()
        Try
            FolderBrowserDialog1.SelectedPath = BrowseDir.Text
            Dim result As DialogResult = FolderBrowserDialog1.ShowDialog()

            If (result = Windows.Forms.DialogResult.OK) Then
                ' Copies the playing file under the name in OrgUrl without overwriting. If the
                ' target exists, the copy throws and no XML file is written.
                My.Computer.FileSystem.CopyFile(MediaPlayer1.URL, FolderBrowserDialog1.SelectedPath + "\" + OrgUrl.Text, False)
                If InStr(MyXMLString, "<SecFN") > 0 Then
                    ' InStr is 1-based, so Mid(..., 1, XML1 - 1) keeps the text before "<SecFN".
                    ' For "<A/><SecFN x/><Build Build=1/>", XML1 is 5 and "<A/>" is kept.
                    Dim XML1 As Integer = InStr(MyXMLString, "<SecFN")
                    Dim XML2 As Integer
                    If InStr(MyXMLString, "<Build Build") > 0 Then
                        XML2 = InStr(MyXMLString, "<Build Build")
                        ' Drops the text from "<SecFN" up to "<Build Build" and keeps at most 2000
                        ' characters from "<Build Build" on. Nothing is written unless both
                        ' markers are found.
                        ' The append flag is set, so an existing file of that name is extended
                        ' rather than replaced.
                        My.Computer.FileSystem.WriteAllText(FolderBrowserDialog1.SelectedPath + "\" + XMLFileName, Mid(MyXMLString, 1, XML1 - 1) + Mid(MyXMLString, XML2, 2000), True)
                    End If
                End If
            End If
        Catch ex As Exception
            ' Error number 57 says that the file exists; any other failure shows its own message.
            If Err.Number = 57 Then
                MsgBox("File " & FolderBrowserDialog1.SelectedPath + "\" + XMLFileName & " already exist", vbExclamation, "No File Export")
            Else
                MsgBox(ex.Message, vbExclamation, "No File Export")
            End If
        End Try
    End Sub

    Private Sub Export_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Export.MouseHover
        Cursor.Current = Cursors.Hand
        Export.FlatAppearance.BorderSize = 1

    End Sub

    Private Sub Export_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Export.MouseLeave
        Cursor.Current = Cursors.Default
        Export.FlatAppearance.BorderSize = 0
    End Sub

    Private Sub Export_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Export.MouseMove
        Cursor.Current = Cursors.Hand
        Export.FlatAppearance.BorderSize = 1
    End Sub

    ''' <summary>
    ''' Calls AZex and then reloads the list.
    ''' </summary>
    Private Sub DateHeader_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateHeader.Click
        AZex()
        BrowseRecords()

    End Sub

    Private Sub DateHeader_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateHeader.MouseHover
        Cursor.Current = Cursors.Hand
        DateHeader.ForeColor = Color.GreenYellow
    End Sub

    Private Sub DateHeader_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateHeader.MouseLeave
        Cursor.Current = Cursors.Default
        DateHeader.ForeColor = Color.White
    End Sub

    Private Sub DateHeader_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DateHeader.MouseMove
        Cursor.Current = Cursors.Hand
        DateHeader.ForeColor = Color.GreenYellow
    End Sub

    Private Sub ButFS1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButFS1.Click
        ' Tag "1" shows MainLog and hides LabMark, calling LBschInv; the second click reverses
        ' this and calls LBschVis.
        If ButFS1.Tag = "" Then
            ButFS1.Tag = "1"
            MainLog.Visible = True
            LabMark.Visible = False
            LBschInv()
        Else
            ButFS1.Tag = ""
            MainLog.Visible = False
            LabMark.Visible = True
            LBschVis()
        End If
    End Sub

    Private Sub ButFS1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButFS1.MouseHover
        Cursor.Current = Cursors.Hand
        ButFS1.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub ButFS1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButFS1.MouseLeave
        Cursor.Current = Cursors.Default
        ButFS1.FlatAppearance.BorderSize = 0
    End Sub

    Private Sub ButFS1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButFS1.MouseMove
        Cursor.Current = Cursors.Hand
        ButFS1.FlatAppearance.BorderSize = 1
    End Sub
    ''' <summary>
    ''' Clicking the action menu shows it.
    ''' </summary>
    Private Sub ActionCM_Click(sender As Object, e As EventArgs) Handles ActionCM.Click
        ActionCM.Show()
    End Sub

    Private Sub ActionCM_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ActionCM.ItemClicked
        ' The visibility of MLauss1 and MLcopy1 is set in SysFlist_Click. Cut passes 1 and copy
        ' passes 0 to CopyUndPaste; other items do nothing.
        Select Case e.ClickedItem.Name
            Case "MLdel1"
                deleterecords()
                Exit Sub
            Case "MLauss1"
                CopyUndPaste(1)
                Exit Sub
            Case "MLcopy1"
                CopyUndPaste(0)
                Exit Sub
        End Select
    End Sub
End Class
