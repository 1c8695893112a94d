' Handles a group of main-form controls: the recall list window and its docking, the note saved
' with the current track, the master and per-channel volume sliders, the archive browsing mode,
' stepping to the next or previous log entry, the transcription window, and the four snap buttons
' with their loop switch. The recall list's position is kept in the text file iQMRRliste.txt under
' Pfad. RRLs reads that file when the list is shown and iQMLIst_Click writes it when the list is
' hidden, while DockMyWin overrides the position whenever Docking is set. The volume handlers keep
' their state in control Tags and clear SMyVol. Track stepping moves the MainLog selection, then
' calls StringDisplay, PressEE, Playdump and PressPlay in that order.
Imports System.IO
Imports AxWMPLib
Imports WMPLib
Imports System.Deployment.Application
Imports System.Data.OleDb
Imports WindowsApplication1.Comutils
Imports ixbeDex.Soundtouch.Interop
Imports System.Runtime.InteropServices
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles the recall list. On Error Resume Next lets any failure, such as a file that cannot
    ''' be written, pass silently, so the list still toggles and the LED still changes colour.
    ''' </summary>
    Private Sub iQMLIst_Click(ByVal sender As Object, ByVal e As EventArgs) Handles iQMLIst.Click
        On Error Resume Next
        If RRliste.Visible = False Then
            RRLs()
            DockMyWin()
            iQMlistLed.BackColor = Color.GreenYellow
        Else
            DockMyWin()
            RRliste.Visible = False
            iQMlistLed.BackColor = Color.Gray
            ' Windows gives a minimized window the coordinate -32000, so a minimized position is
            ' never saved.
            If RRliste.Location.X <> -32000 Then
                ' File number 88 is closed first in case an earlier open left it in use. The file
                ' is then rewritten with X and Y on two lines, the format RRLs reads back.
                FileClose(88)
                FileOpen(88, Pfad & "iQMRRliste.txt", OpenMode.Output)
                PrintLine(88, RRliste.Location.X)
                PrintLine(88, RRliste.Location.Y)
                FileClose(88)
            End If
        End If


    End Sub
    ''' <summary>
    ''' Shows the recall list. DockMyWin runs first, and the saved position is used only when
    ''' Docking is off. The method ends by sending a request to the server when iQMEnabled is set.
    ''' </summary>
    Public Sub RRLs()
        DockMyWin()
        If Docking = False Then
            Dim X1, Y1 As Integer
            If My.Computer.FileSystem.FileExists(Pfad & "iQMRRliste.txt") Then
                FileClose(88)
                FileOpen(88, Pfad & "iQMRRliste.txt", OpenMode.Input)
                ' Val returns 0 for text that is not a number, and a missing line leaves 0, so an
                ' empty or damaged file puts the list at 0,0.
                If Not EOF(88) Then X1 = Val(LineInput(88))
                If Not EOF(88) Then Y1 = Val(LineInput(88))
                FileClose(88)
                ' Only values above the screen maximum are changed, and each is pulled back to 100
                ' pixels inside it. For example, a saved X of 2500 with SchirmMaxX at 1920 becomes
                ' 1820.
                If X1 > SchirmMaxX Then X1 = SchirmMaxX - 100
                If Y1 > SchirmMaxY Then Y1 = SchirmMaxY - 100
                RRliste.Location = New Point(X1, Y1)
            Else
                ' When no file exists yet, the list's current position is written to create the
                ' file. The list is then placed at the main form's top-left corner.
                FileClose(88)
                FileOpen(88, Pfad & "iQMRRliste.txt", OpenMode.Output)
                PrintLine(88, RRliste.Location.X)
                PrintLine(88, RRliste.Location.Y)
                FileClose(88)
                RRliste.Location = New Point(Location.X, Location.Y)
            End If
        End If
        RRliste.Show()
        RRliste.Focus()
        iQMlistLed.BackColor = Color.GreenYellow

        If iQMEnabled Then iqmSendToServer("70SendRecallList")

    End Sub

    ''' <summary>
    ''' When Minim is set and the form is back in the normal state, Minim is cleared and ResetTafel
    ''' runs once. Docking is reapplied on every move, so a docked list follows the form.
    ''' </summary>
    Private Sub Form1_LocationChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.LocationChanged
        If WindowState = FormWindowState.Normal Then
            If Minim Then
                Minim = False
                ResetTafel()
            End If
        End If
        DockMyWin()
    End Sub

    ''' <summary>
    ''' Puts the recall list against the form's right edge at the same top. For example, a form at
    ''' 100,50 that is 400 wide puts the list at 500,50. Nothing moves while the form reports
    ''' -32000.
    ''' </summary>
    Private Sub DockMyWin()
        If Location.X <> -32000 Then
            If Docking Then RRliste.Location = New Point(Location.X + Width, Location.Y)
        End If

    End Sub


    ''' <summary>
    ''' Sets the opposite channel's slider and label to 0 before Set_Balance recomputes the balance.
    ''' </summary>
    Private Sub RightVolume_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs)
        LeftVolume2.Value = 0
        leftVal.Text = "0"
        Set_Balance()
    End Sub

    Private Sub LeftVolume_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs)
        RightVolume2.Value = 0
        RightVal.Text = "0"
        Set_Balance()
    End Sub

    ''' <summary>
    ''' Dragging the position slider passes straight to Slidepos.
    ''' </summary>
    Private Sub RecPosition2_Scroll(sender As Object, e As ScrollEventArgs) Handles RecPosition2.Scroll
        Slidepos()
    End Sub

    Private Sub RecPosition2_MouseHover(sender As Object, e As EventArgs) Handles RecPosition2.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub RecPosition2_MouseLeave(sender As Object, e As EventArgs) Handles RecPosition2.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub RecPosition2_MouseMove(sender As Object, e As MouseEventArgs) Handles RecPosition2.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub

    ''' <summary>
    ''' NoteText.Tag holds the text that was last saved, so a click with no edit writes nothing.
    ''' </summary>
    Private Sub EditNote_Click(sender As Object, e As EventArgs) Handles EditNote.Click
        If NoteText.Text <> NoteText.Tag Then
            NoteText.Tag = NoteText.Text
            NoteSchreiben()
        End If
    End Sub

    Private Sub EditNote_MouseHover(sender As Object, e As EventArgs) Handles EditNote.MouseHover
        Cursor.Current = Cursors.Hand
        EditNote.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub EditNote_MouseLeave(sender As Object, e As EventArgs) Handles EditNote.MouseLeave
        Cursor.Current = Cursors.Default
        EditNote.FlatAppearance.BorderSize = 0
    End Sub

    Private Sub EditNote_MouseMove(sender As Object, e As MouseEventArgs) Handles EditNote.MouseMove
        Cursor.Current = Cursors.Hand
        EditNote.FlatAppearance.BorderSize = 1
    End Sub

    ''' <summary>
    ''' Saves the note together with the four snap-point values. They go to the server when HttpView
    ''' is set, otherwise to the local file NoteDatei. Any exception only sets the SysStatus text.
    ''' </summary>
    Private Sub NoteSchreiben()
        Dim NoteDat As String
        Dim IP As Integer
        Try
            If HttpView Then
                ' The server request is made only when xmldatei contains ".xml"; otherwise nothing
                ' is saved at all.
                IP = InStr(xmldatei, ".xml")
                If IP > 0 Then
                    ' Each SNAP field joins two Tags formatted to two digits. For example, Tags
                    ' "3" and "12" give SNAP00312, and an empty Tag gives 00. Here the fields and
                    ' the note text are joined with no line breaks.
                    NoteDat =
                         "SNAP0" & Format(Val(Auss1A.Tag), "00") & Format(Val(Auss1B.Tag), "00") &
                              "SNAP1" & Format(Val(Auss2A.Tag), "00") & Format(Val(Auss2B.Tag), "00") &
                              "SNAP2" & Format(Val(Auss3A.Tag), "00") & Format(Val(Auss3B.Tag), "00") &
                               "SNAP3" & Format(Val(Auss4A.Tag), "00") & Format(Val(Auss4B.Tag), "00") &
                             NoteText.Text
                    ' Mid keeps xmldatei up to and including the dot, so "abc.xml" becomes
                    ' "abc.txtXXX" followed by the data.
                    Http_Anfrage("TN", Mid(xmldatei, 1, IP) & "txtXXX" & NoteDat)
                    ' After sending, the copy of xmldatei stored under MySHD is removed.
                    If My.Computer.FileSystem.FileExists(MySHD & xmldatei) Then My.Computer.FileSystem.DeleteFile(MySHD & xmldatei)
                    Exit Sub
                End If
            Else
                ' The local file holds the note text first, then four SNAP lines, each ending in
                ' CRLF, in the Windows code page. The whole file is replaced.
                NoteDat = "SNAP0" & Format(Val(Auss1A.Tag), "00") & Format(Val(Auss1B.Tag), "00") & vbCrLf &
                             "SNAP1" & Format(Val(Auss2A.Tag), "00") & Format(Val(Auss2B.Tag), "00") & vbCrLf &
                             "SNAP2" & Format(Val(Auss3A.Tag), "00") & Format(Val(Auss3B.Tag), "00") & vbCrLf &
                              "SNAP3" & Format(Val(Auss4A.Tag), "00") & Format(Val(Auss4B.Tag), "00") & vbCrLf
                NoteDat = NoteText.Text & vbCrLf & NoteDat
                My.Computer.FileSystem.WriteAllText(NoteDatei, NoteDat, False, System.Text.Encoding.GetEncoding(1252))
            End If
        Catch ex As Exception
            SysStatus.Text = "Error in writing Notes"
        End Try
    End Sub

    ''' <summary>
    ''' The slider value goes straight to the player volume. Moving the slider always ends mute:
    ''' SMyVol and MuteSwitch are cleared, the player is unmuted and the speaker image is restored.
    ''' </summary>
    Private Sub Volsumme2_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles Volsumme2.Scroll
        Try
            ButMute.Visible = False
            VolVal.Visible = True
            MediaPlayer1.settings.volume = Volsumme2.Value

            ' The label shows the distance from 100, with two special cases: 50 shows 0 and 0
            ' shows a dash. For example, a value of 30 shows 70.
            Select Case Volsumme2.Value
                Case 50
                    VolVal.Text = "0"
                Case 0
                    VolVal.Text = "-"
                Case Else
                    VolVal.Text = (100 - Volsumme2.Value).ToString
            End Select
            ButMute.FlatAppearance.BorderColor = MyColorON
            SMyVol = False
            MuteSwitch = False
            MediaPlayer1.settings.mute = False
            ButMute.BackgroundImage = My.Resources.Lautsp
        Catch ex As Exception
            Meldung("Error " & Err.Number.ToString & " in Volume Track", True)
        End Try

    End Sub

    Private Sub Volsumme2_MouseHover(sender As Object, e As EventArgs) Handles Volsumme2.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Leaving the slider hides the numeric label and brings the mute button back.
    ''' </summary>
    Private Sub Volsumme2_MouseLeave(sender As Object, e As EventArgs) Handles Volsumme2.MouseLeave
        Cursor.Current = Cursors.Default
        VolVal.Visible = False
        ButMute.Visible = True
    End Sub

    Private Sub Volsumme2_MouseMove(sender As Object, e As MouseEventArgs) Handles Volsumme2.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Moving the right channel recentres the left slider at 50 and sets its label to 0, so only
    ''' one channel is off centre at a time.
    ''' </summary>
    Private Sub RightVolume2_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles RightVolume2.Scroll
        RightVal.Visible = True
        ROnOff.Visible = False
        LeftVolume2.Value = 50
        leftVal.Text = "0"
        ' The label shows 100 minus twice the value, so 30 shows 40 and 100 shows -100. A value of
        ' 50 shows 0 and a value of 0 shows a dash.
        Select Case RightVolume2.Value
            Case 50
                RightVal.Text = "0"
            Case 0
                RightVal.Text = "-"
            Case Else
                RightVal.Text = (100 - (RightVolume2.Value * 2)).ToString
        End Select
        Set_Balance()
        If RightVolume2.Value = 0 Then
            ROnOff.BackgroundImage = My.Resources.Mute
        Else
            ROnOff.BackgroundImage = My.Resources.Lautsp
        End If
        ' Both label Tags are cleared, and the two slider values are kept as text in the speaker
        ' buttons' Tags.
        RightVal.Tag = ""
        leftVal.Tag = ""
        LOnOff.BackgroundImage = My.Resources.Lautsp

        LOnOff.Tag = LeftVolume2.Value.ToString
        ROnOff.Tag = RightVolume2.Value.ToString
        SMyVol = False
    End Sub

    Private Sub RightVolume2_MouseHover(sender As Object, e As EventArgs) Handles RightVolume2.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub RightVolume2_MouseLeave(sender As Object, e As EventArgs) Handles RightVolume2.MouseLeave
        Cursor.Current = Cursors.Default
        RightVal.Visible = False
        ROnOff.Visible = True
    End Sub

    Private Sub RightVolume2_MouseMove(sender As Object, e As MouseEventArgs) Handles RightVolume2.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Works like RightVolume2_Scroll with the channels swapped: the right slider is recentred at
    ''' 50 and the left label is computed the same way.
    ''' </summary>
    Private Sub LeftVolume2_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles LeftVolume2.Scroll
        leftVal.Visible = True
        LOnOff.Visible = False
        RightVolume2.Value = 50
        RightVal.Text = "0"
        Select Case LeftVolume2.Value
            Case 50
                leftVal.Text = "0"
            Case 0
                leftVal.Text = "-"
            Case Else
                leftVal.Text = (100 - (LeftVolume2.Value * 2)).ToString
        End Select
        Set_Balance()
        If LeftVolume2.Value = 0 Then
            LOnOff.BackgroundImage = My.Resources.Mute
        Else
            LOnOff.BackgroundImage = My.Resources.Lautsp
        End If

        RightVal.Tag = ""
        leftVal.Tag = ""

        ROnOff.BackgroundImage = My.Resources.Lautsp
        LOnOff.Tag = LeftVolume2.Value.ToString
        ROnOff.Tag = RightVolume2.Value.ToString
        SMyVol = False
    End Sub

    Private Sub LeftVolume2_MouseHover(sender As Object, e As EventArgs) Handles LeftVolume2.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub LeftVolume2_MouseLeave(sender As Object, e As EventArgs) Handles LeftVolume2.MouseLeave
        Cursor.Current = Cursors.Default
        leftVal.Visible = False
        LOnOff.Visible = True
    End Sub

    Private Sub LeftVolume2_MouseMove(sender As Object, e As MouseEventArgs) Handles LeftVolume2.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Toggles archive mode. Entering saves Periode, StoreRoot and BrowseDir.Text in PerioTmp,
    ''' StoreRTtmp and BrowseDtmp, then points StoreRoot and BrowseDir at Konfig.BUPath.Text with an
    ''' empty period. Leaving restores BrowseDir here and hands over to the Normlist click.
    ''' </summary>
    Private Sub Archiv_Click(sender As Object, e As EventArgs) Handles Archiv.Click
        Try
            If Not ArchievEin Then
                RadioClick("Archiv")
                ' An active last-played view is closed through its own button before the other
                ' lists are hidden.
                If LastPlay Then LastNR.PerformClick()
                LastNR.Visible = False
                MyFavList.Visible = False
                SysFlist.Visible = False
                Normlist.Visible = False
                ArchievEin = True
                JustPlayer = False
                Period.Visible = False
                S_Monat.Visible = True
                Period.Width = 51
                Period.Visible = True
                InstantPlay.Visible = False

                PerioTmp = Periode
                StoreRTtmp = StoreRoot
                StoreRoot = Konfig.BUPath.Text
                Periode = ""
                InstantPlay.Tag = ""
                JustPlay.Visible = False
                InstantPlay.FlatAppearance.BorderColor = Color.DarkGray
                JustPlay.FlatAppearance.BorderColor = Color.DarkGray
                Archiv.FlatAppearance.BorderColor = MyColorON
                MLdel1.Visible = False
                MLauss1.Visible = False
                MainLog.DataSource = Nothing
                ' Both choice boxes start with a blank entry. The period box then lists the years
                ' 2013 to 2099, and the month box "01" to "12".
                Period.Items.Clear()
                LBschoen.Items.Clear()
                Period.Items.Add("")
                For i = 2013 To 2099
                    Period.Items.Add(i.ToString)
                Next
                S_Monat.Items.Clear()
                S_Monat.Items.Add("")
                For i = 1 To 12
                    S_Monat.Items.Add(Format(i, "00"))
                Next
                Period.Text = ""
                BrowseDtmp = BrowseDir.Text
                BrowseDir.Text = Konfig.BUPath.Text
                MainLog.Visible = True

            Else
                BrowseDir.Text = BrowseDtmp
                RadioClick("Normlist")
                Normlist.Visible = True
                Normlist.Tag = ""
                Normlist.PerformClick()

            End If

        Catch ex As Exception
            Meldung("Error " & Err.Number.ToString & " in Archive", True)
        End Try

    End Sub

    Private Sub Archiv_MouseHover(sender As Object, e As EventArgs) Handles Archiv.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub Archiv_MouseLeave(sender As Object, e As EventArgs) Handles Archiv.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub Archiv_MouseMove(sender As Object, e As MouseEventArgs) Handles Archiv.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub


    Public Function DrawGraph(ByVal Data() As Short) As Bitmap

    End Function


    ''' <summary>
    ''' Moves the MainLog selection one row down and plays that row. At the last row nothing
    ''' happens, and with no selection (index -1) row 0 is chosen.
    ''' </summary>
    Private Sub NextIndexPlay()
        Try
            Dim ix = MainLog.SelectedIndex
            If ix + 1 < MainLog.Items.Count Then
                ix = MainLog.SelectedIndex
                ' Clearing with -1 first leaves only the new row selected, so SelectedItems(0)
                ' below is that row. Under Mono the first -1 selects row 0 again, so it is given twice.
                MainLog.SelectedIndex = -1
                MainLog.SelectedIndex = -1
                MainLog.SelectedIndex = ix + 1
                SCHflag = True
                LBschoen.SelectedIndex = -1
                ' LBschoen is moved to the same index and is cleared to -1 first, in the same way
                ' as MainLog.
                LBschoen.SelectedIndex = MainLog.SelectedIndex
                ' The new row's text is put in OrgUrl before StringDisplay, PressEE and Playdump
                ' run.
                OrgUrl.Text = MainLog.SelectedItems.Item(0).ToString
                StringDisplay()
                PressEE()
                Playdump()
                ' When PlistCnt reads 0 or holds no number, the method stops before setting
                ' ActualClip and calling PressPlay.
                If Val(PlistCnt.Text) = 0 Then Exit Sub
                ActualClip = Playlist(Val(PlistCnt.Text)) ' Set the actual file 
                PressPlay()
            End If
        Catch ex As Exception
            Meldung("Error " & Err.Number.ToString & " in Next Track", True)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the same steps one row up. At row 0, or with no selection, ix - 1 is not above -1, so
    ''' nothing happens.
    ''' </summary>
    Private Sub PrevIndexPlay()
        Try

            Dim ix = MainLog.SelectedIndex
            If ix - 1 > -1 Then
                ix = MainLog.SelectedIndex
                MainLog.SelectedIndex = -1
                MainLog.SelectedIndex = -1
                MainLog.SelectedIndex = ix - 1
                SCHflag = True
                LBschoen.SelectedIndex = -1
                LBschoen.SelectedIndex = MainLog.SelectedIndex
                OrgUrl.Text = MainLog.SelectedItems.Item(0).ToString
                StringDisplay()
                PressEE()
                Playdump()
                If Val(PlistCnt.Text) = 0 Then Exit Sub
                ActualClip = Playlist(Val(PlistCnt.Text)) ' Set the actual file 
                PressPlay()
            End If
        Catch ex As Exception
            Meldung("Error " & Err.Number.ToString & " in Previous Track", True)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the transcription slider's value into the Dictate window's TrackBar1.
    ''' </summary>
    Private Sub TransSW_Scroll(sender As Object, e As EventArgs) Handles TransSW.Scroll
        Dictate.TrackBar1.Value = TransSW.Value
    End Sub

    ''' <summary>
    ''' Toggles TransS, then applies it through Transschalten. A negative TraChannel first forces
    ''' TransS to True, so the toggle makes it False and the window opens. For example, TraChannel
    ''' -1 gives True, then False, and Transschalten shows Dictate.
    ''' </summary>
    Private Sub ClearCopy_Click_1(sender As Object, e As EventArgs)
        If TraChannel < 0 Then
            TransS = True
        End If

        If Not TransS Then
            TransS = True
        Else
            TransS = False
        End If
        Transschalten()
    End Sub

    ''' <summary>
    ''' When TransS is False, Dictate opens on top with both channel controls visible, TraChannel at
    ''' 0 and the slider at 100, and Abschreib and the Transcription check are set. When TransS is
    ''' True, Dictate is hidden and both are cleared.
    ''' </summary>
    Private Sub Transschalten()
        If TransS = False Then
            Dictate.LC.Visible = True
            Dictate.RC.Visible = True
            TraChannel = 0
            TransSW.Value = 100
            Dictate.TrackBar1.Value = TransSW.Value
            Dictate.Show()
            Dictate.TopMost = True
            TransSW.Visible = True
            TransPictureBox.Visible = True
            Dictate.TrackBar1.Value = TransSW.Value
            Dictate.Text = "Record transcription"
            Abschreib = True
            Transcription.Checked = True
        Else
            Dictate.TopMost = False
            Dictate.Hide()
            TransSW.Visible = False
            TransPictureBox.Visible = False
            Abschreib = False
            Transcription.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Snap1 to Snap4 set SnapPointer to 0 through 3. Each updates the LEDs and, if a loop is
    ''' running, turns it off through SwitchAussL.
    ''' </summary>
    Private Sub Snap1_Click(sender As Object, e As EventArgs) Handles Snap1.Click
        SnapPointer = 0
        SnapLed()
        If DoAussLoop Then
            DoAussLoop = False
            SwitchAussL()
        End If
    End Sub

    Private Sub Snap1_MouseHover(sender As Object, e As EventArgs) Handles Snap1.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub Snap1_MouseLeave(sender As Object, e As EventArgs) Handles Snap1.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub Snap1_MouseMove(sender As Object, e As MouseEventArgs) Handles Snap1.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Same as Snap1_Click with SnapPointer 1.
    ''' </summary>
    Private Sub Snap2_Click(sender As Object, e As EventArgs) Handles Snap2.Click
        SnapPointer = 1
        SnapLed()
        If DoAussLoop Then
            DoAussLoop = False
            SwitchAussL()
        End If
    End Sub

    Private Sub Snap2_MouseHover(sender As Object, e As EventArgs) Handles Snap2.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub Snap2_MouseLeave(sender As Object, e As EventArgs) Handles Snap2.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub Snap2_MouseMove(sender As Object, e As MouseEventArgs) Handles Snap2.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Same as Snap1_Click with SnapPointer 2.
    ''' </summary>
    Private Sub Snap3_Click(sender As Object, e As EventArgs) Handles Snap3.Click
        SnapPointer = 2
        SnapLed()

        If DoAussLoop Then
            DoAussLoop = False
            SwitchAussL()
        End If
    End Sub

    Private Sub Snap3_MouseHover(sender As Object, e As EventArgs) Handles Snap3.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub Snap3_MouseLeave(sender As Object, e As EventArgs) Handles Snap3.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub Snap3_MouseMove(sender As Object, e As MouseEventArgs) Handles Snap3.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Same as Snap1_Click with SnapPointer 3.
    ''' </summary>
    Private Sub Snap4_Click(sender As Object, e As EventArgs) Handles Snap4.Click
        SnapPointer = 3
        SnapLed()
        If DoAussLoop Then
            DoAussLoop = False
            SwitchAussL()
        End If
    End Sub

    Private Sub Snap4_MouseHover(sender As Object, e As EventArgs) Handles Snap4.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub Snap4_MouseLeave(sender As Object, e As EventArgs) Handles Snap4.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub Snap4_MouseMove(sender As Object, e As MouseEventArgs) Handles Snap4.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub

    ''' <summary>
    ''' The all-points loop can be switched on only while DoAussLoop is set. Otherwise each click
    ''' forces it off and shows the off image and grey border.
    ''' </summary>
    Private Sub AussALL_Click(sender As Object, e As EventArgs) Handles AussALL.Click
        If Not DoAussLoop Then
            DoAllLoop = False
            AussALL.FlatAppearance.BorderColor = Color.DarkGray
            AussALL.BackgroundImage = My.Resources.LoopAus01
        Else
            If Not DoAllLoop Then
                DoAllLoop = True
                AussALL.FlatAppearance.BorderColor = MyColorON
                AussALL.BackgroundImage = My.Resources.LoopEin01
            Else
                DoAllLoop = False
                AussALL.FlatAppearance.BorderColor = Color.DarkGray
                AussALL.BackgroundImage = My.Resources.LoopAus01
            End If
        End If
    End Sub

    Private Sub AussALL_MouseHover(sender As Object, e As EventArgs) Handles AussALL.MouseHover
        Cursor.Current = Cursors.Hand
        AussALL.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub AussALL_MouseLeave(sender As Object, e As EventArgs) Handles AussALL.MouseLeave
        Cursor.Current = Cursors.Default
        AussALL.FlatAppearance.BorderSize = 0
    End Sub

    Private Sub AussALL_MouseMove(sender As Object, e As MouseEventArgs) Handles AussALL.MouseMove
        Cursor.Current = Cursors.Hand
        AussALL.FlatAppearance.BorderSize = 1
    End Sub

End Class
