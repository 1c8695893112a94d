' Starts up and shuts down the main player window. On load it builds the per-user folder tree
' under the application data folder and extracts a helper executable. It then calls Start_up,
' which derives layout sizes, restores the window position and stored setup, may connect a network
' drive, loads user parameters and prepares the VU-meter drawing objects. Slidepos keeps the media
' player, two trackbars and three time labels in step. The exit button logs, saves state, releases
' the network drive, deletes the SHP work folder, waits a few seconds and ends the process.
Imports System.IO

Partial Public Class Form1
    Inherits Form

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' From here any failing statement, such as a folder that cannot be created or a missing
        ' file, is skipped and loading carries on.
        On Error Resume Next

        Dim TagFilt As String
        Dim diff As TimeSpan
        Dim start As DateTime
        Dim ends As DateTime


        ' myGUI becomes the whole number of seconds from 1 Jan 1970 to the current local time,
        ' stored as text.
        start = New DateTime(1970, 1, 1)
        ends = Date.Now
        diff = ends.Subtract(start)
        myGUI = CInt(Math.Abs(diff.TotalSeconds)).ToString()

        ' PanMem is placed at x = -500, outside the visible client area.
        PanMem.Location = New Point(-500, 10)
        RightVolume2.Parent = Me

        Dictate.Visible = False
        LinkOK = False
        rKeepAlive = 5

        MediaPlayer1.settings.balance = 0
        leftVal.Text = "0"
        RightVal.Text = "0"

        device = CoreAudioApi.MMDeviceEnumerator.GetDefaultAudioEndpoint(CoreAudioApi.DataFlow.Render, CoreAudioApi.Role.Multimedia)

        myColorBL = Color.FromArgb(44, 44, 44)


        ' Pfad is built one level at a time (AppData\pelvovo\pelvovo Player\), creating each
        ' folder only if it is absent, then the four data subfolders.
        Pfad = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\"
        If System.IO.Directory.Exists(Pfad & "pelvovo") = False Then MkDir(Pfad & "pelvovo")
        Pfad = Pfad & "pelvovo\"
        If System.IO.Directory.Exists(Pfad & "pelvovo Player") = False Then MkDir(Pfad & "pelvovo Player")
        Pfad = Pfad & "pelvovo Player\"
        If System.IO.Directory.Exists(Pfad & "LNS") = False Then MkDir(Pfad & "LNS")
        If System.IO.Directory.Exists(Pfad & "FAV") = False Then MkDir(Pfad & "FAV")
        If System.IO.Directory.Exists(Pfad & "SHD") = False Then MkDir(Pfad & "SHD")
        If System.IO.Directory.Exists(Pfad & "REC") = False Then MkDir(Pfad & "REC")


        MySHP = Pfad & "SHP\"
        MySHD = Pfad & "SHD\"
        MyLNS = Pfad & "LNS\"
        MyFAV = Pfad & "FAV\"
        myREC = Pfad & "REC\"

        ' SHP has no existence check; if it already exists the error is skipped by On Error Resume
        ' Next. The exit handler deletes it, so it is normally recreated here.
        MkDir(Pfad & "SHP")

        ' args(0) is the program path, so exactly one user argument replaces Pfad. The folder
        ' variables above keep their AppData paths, but the helper, log, position and setup files
        ' then come from the argument, which must end with a backslash because names are appended
        ' directly.
        Dim args() As String = System.Environment.GetCommandLineArgs()
        If args.Length = 2 Then Pfad = args(1)

        ' The embedded pcap2wav resource is written out only when the file is not already there.
        If My.Computer.FileSystem.FileExists(Pfad & "pcap2wav.exe") = False Then System.IO.File.WriteAllBytes((Pfad & "pcap2wav.exe"), My.Resources.pcap2wav)


        Start_up()

        PlayerManualStop = True


        If Konfig.AMemory.Checked = False Then
            PlessCDR.Tag = "1"
            LessRecord()
        End If

        If RCjustOne Then RCt.Start()

        httpTimer.Enabled = True

        EjectDev()

        ' The tag filter text is saved here and restored after the PerformClick and the Less*
        ' calls, so the filter the form started with survives them.
        TagFilt = TagFilter.Text

        Normlist.PerformClick()

        LessAudio()

        LessRecord()

        If LessDir.Tag = "1" Then Plessdir()

        TagFilter.Text = TagFilt

        If RecEnabled Then RecTimer.Enabled = True


        If TanSupport Then
            TANtext.Visible = True
        Else
            TANtext.Visible = False
        End If


    End Sub


    ''' <summary>
    ''' Deckel covers the form except a 36-pixel strip and is shown only while UserLock is set;
    ''' Start_up calls this after setting UserLock from the password field.
    ''' </summary>
    Private Sub Aufzu()
        Deckel.Height = Me.Height - 36
        Deckel.Width = Me.Width
        If UserLock Then
            Deckel.Visible = True
        Else
            Deckel.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Start_up passes ImageLayout.Stretch when the screen DPI is not 96, so button images fill
    ''' their controls. GLNAussLoop is hidden whatever layout is passed.
    ''' </summary>
    Private Sub ErleichterteBedinung(ByVal lout As ImageLayout)

        Export.BackgroundImageLayout = lout
        SetmyVol.BackgroundImageLayout = lout
        Archiv.BackgroundImageLayout = lout
        JustPlay.BackgroundImageLayout = lout
        InstantPlay.BackgroundImageLayout = lout
        ButX2.BackgroundImageLayout = lout
        MLmall.BackgroundImageLayout = lout
        LabEnc.BackgroundImageLayout = lout
        ButPlay.BackgroundImageLayout = lout
        ButStop.BackgroundImageLayout = lout
        EE.BackgroundImageLayout = lout
        BrowseFolder.BackgroundImageLayout = lout
        EditNote.BackgroundImageLayout = lout

        GLNAussLoop.Visible = False

        Aussrec.BackgroundImageLayout = lout
        AussALL.BackgroundImageLayout = lout
        Ausspin2.BackgroundImageLayout = lout
        AussB1.BackgroundImageLayout = lout
        AussB2.BackgroundImageLayout = lout
        Snap1.BackgroundImageLayout = lout
        Snap2.BackgroundImageLayout = lout
        Snap3.BackgroundImageLayout = lout
        Snap4.BackgroundImageLayout = lout

    End Sub

    ''' <summary>
    ''' Called once from Form1_Load after Pfad and the folder paths are set. The order matters:
    ''' screen bounds are measured before the saved position is clamped, and the setup is read
    ''' before DecKey, the network drive fields and StoreRoot are used.
    ''' </summary>
    Private Sub Start_up()

        Dim w, PlayerLeft, PlayerTop As Integer

        ' Empty tags are turned into "" so later comparisons such as LessDir.Tag = "1" compare
        ' text.
        If PlessVolume.Tag = Nothing Then PlessVolume.Tag = ""
        If PlessCDR.Tag = Nothing Then PlessCDR.Tag = ""
        If LessDir.Tag = Nothing Then LessDir.Tag = ""

        ' Layout sizes come from the design-time positions of the marker controls myH and myhH;
        ' for example, myH at x 10 and myhH at x 310 give myDeltaW = 300.
        myHight = myH.Location.Y + myH.Height

        myWidth = RHeader.Width

        myHalfH = myhH.Location.Y + myH.Height

        myDeltaW = myhH.Location.X - myH.Location.X

        myHalfW = myWidth - myDeltaW + PlessVolume.Width

        myNurPl = myH.Location.X + PlessVolume.Width + LessDir.Width

        mySuchPan = SuchPan.Location.X

        AFilter.Location = New Point(Normlist.Location.X, AFilter.Location.Y)
        MoreUser.Location = New Point(Normlist.Location.X, AFilter.Location.Y)

        TraChannel = -1

        Me.AutoScaleMode = AutoScaleMode.None

        UserSchluessel = ""

        If ScreenDPI() <> 96 Then ErleichterteBedinung(ImageLayout.Stretch)

        ' Statements above this line raise errors normally; from here on they are skipped.
        On Error Resume Next

        Me.Hide()


        ShowInTaskbar = True


        MyOffset = VPB1.Height


        RecPosition2.BarInnerColor = Color.DimGray
        RecPosition2.BarOuterColor = Color.DimGray
        RecPosition2.BarPenColor = Color.Black

        MediaPlayer1.Height = 439
        MediaPlayer1.Width = 470

        MapCF = False

        Edition = "Player 2016"
        Version = "2016"
        Build = Application.ProductVersion
        Build = Mid$(Build, 5, 3)
        If InStr(Build, ".") > 0 Then Build = Mid$(Build, 1, InStr(Build, ".") - 1)

        Build = "[10." & Val(Build).ToString("0000") & "]"

        Konfig.Version.Text = Build

        MediaPlayer1.Location = New Point(0, myHalfH)

        VideoHeight = Screen.FromControl(Me).Bounds.Height

        ' The player fills the screen height below the header; a 1080-pixel screen with myHalfH
        ' 200 gives a height of 890.
        MediaPlayer1.Size = New Size(myWidth, VideoHeight - myHalfH + 10)

        RecPosition2.Maximum = 1


        ' Channel 99 is closed first in case it is still open, then one start-up line is appended
        ' to the system log.
        FileClose(99)
        FileOpen(99, Pfad & "iPlay_Sys_Log.txt", OpenMode.Append, OpenAccess.ReadWrite)
        PrintLine(99, Now() & " Start-up Version " & Version & "build " & Build)
        FileClose(99)

        BildschirmErmitteln()

        ' If PlayerPos.txt is missing, FileLen raises a skipped error and w stays 0, so Windows
        ' picks the start location.
        w = FileLen(Pfad & "PlayerPos.txt")
        If w <> 0 Then
            FileClose(88)
            FileOpen(88, Pfad & "PlayerPos.txt", OpenMode.Input)
            PlayerLeft = Val(LineInput(88))
            PlayerTop = Val(LineInput(88))
            ' A position beyond the combined screen size is pulled back 100 pixels inside it; a
            ' saved left of 4000 with SchirmMaxX 3840 becomes 3740.
            If PlayerLeft > SchirmMaxX Then PlayerLeft = SchirmMaxX - 100
            If PlayerTop > SchirmMaxY Then PlayerTop = SchirmMaxY - 100
            Me.Location = New Point(PlayerLeft, PlayerTop)
            FileClose(88)
        Else
            Me.StartPosition = FormStartPosition.WindowsDefaultLocation
        End If


        'Setup laden

        w = FileLen(Pfad & "iPlayer_Setup.xml")
        ' Konfig.setup_lesen runs only when the setup file has content; otherwise the status bar
        ' asks for setup to be run.
        If w <> 0 Then
            Konfig.setup_lesen()
            SysStatus.Text = "Ready"
            If My.Computer.FileSystem.DirectoryExists(StoreRoot & "TMP\") = False Then My.Computer.FileSystem.CreateDirectory(StoreRoot & "TMP\")
        Else
            SysStatus.Text = "No Setup Data found - run Setup"

        End If


        UserSchluessel = Konfig.DecKey.Text

        TagFilter.Items.Add("")


        ' After the blank entry, the filter list gets the two-digit values 01 through 31.
        For w = 1 To 31
            TagFilter.Items.Add(w.ToString("00"))

        Next
        If Konfig.AlDelete.Checked = True Then
        MLdel1.Visible = True
        Else
        MLdel1.Visible = false
        End If
        If Konfig.AllCutOut.Checked = True Then
        MLauss1.Visible = True
        Else
        MLauss1.Visible = false
        End If
        If Konfig.AlCopy.Checked = True Then
        MLcopy1.Visible = True
        Else
        MLcopy1.Visible = false
        End If

        IPadapter()


        'es besteht die Moeglichkeit dass mehrere apps das Laufwerk gleichzeitig aufrufen.
        If Konfig.NWDauto.Checked And Not BeAslave Then
            ' The drive is connected only when auto-connect is on, this instance is not a slave
            ' and a drive letter is set. DoEvents and a 300 ms pause come before the connection
            ' check, and NoRoot is shown if it fails.
            If Konfig.NWDrives.Text <> "" Then

                If Not AddNetworkDrive(Konfig.NWDrives.Text, Konfig.NWDpath.Text, Konfig.NWDuser.Text, Konfig.NWDpass.Text) Then

                    SysStatus.Text = "Connect Network Drive Fails!"

                End If

                Application.DoEvents()
                Threading.Thread.Sleep(300)


                If NetworkDriveOK(Konfig.NWDrives.Text) = False Then

                    NoRoot.Visible = True

                End If

            End If

        End If


        PlayerDrive = ""

        ' FAV and LOG are created under the configured StoreRoot; in slave mode StoreRoot is
        ' changed below, but SysFAV and PlayerLog keep pointing at these folders.
        If System.IO.Directory.Exists(StoreRoot & "FAV") = False Then MkDir(StoreRoot & "FAV")

        SysFAV = StoreRoot & "FAV\"

        If System.IO.Directory.Exists(StoreRoot & "LOG") = False Then MkDir(StoreRoot & "LOG")

        PlayerLog = StoreRoot & "LOG\PlayerLog.txt"



        ' In slave mode the store moves to the local SHD folder, HTTP view is on, and every file
        ' in SHD is deleted, so it starts empty each time.
        If BeAslave Then
            StoreRoot = MySHD
            HttpView = True
            For Each newFile As String In My.Computer.FileSystem.GetFiles(MySHD)

                My.Computer.FileSystem.DeleteFile(newFile)

            Next
        End If


        Meldung("Start - UP", True)


        'User Parameter laden und Allgemeine Parameter einlesen aus der Playertabelle
        UserParameterLaden()


        MainLog.Visible = True

        JustSwitch()


        ' The volume is applied after UserParameterLaden so it uses the loaded slider value; a
        ' volume label of "--" means mute.
        MediaPlayer1.settings.volume = Volsumme2.Value

        If VolVal.Text = "--" Then MediaPlayer1.settings.mute = True

        If Konfig.UserPW.Text <> "" Then
            UserLock = True
            UserSperre.Visible = True
        Else
            UserLock = False
            UserSperre.Visible = False
        End If


        Aufzu()


        ' When set to start in the tray the form stays minimized; otherwise it is shown and
        ' DoEvents lets it paint before records are browsed.
        If Konfig.InTask.Checked Then
            Me.WindowState = FormWindowState.Minimized
        Else
            Me.Show()
            Application.DoEvents()
        End If

        BlankRecDispl()

        BrowseRecords()

        RecKeepAlive = 10

        DockMyWin()


        If Konfig.PlStorePath.Text = "" Then
            NoRoot.Visible = True
        Else
            NoRoot.Visible = False
        End If

        ' TafelHohe is half the panel height, so a 120-pixel Tafel1 gives 60.
        TafelHohe = CInt(Tafel1.Height / 2)
        TafelBreite = Tafel1.Width
        Tafeltick = 0
        TafelRight = False
        Tp = New Pen(Color.GreenYellow, 0.1)
        Tbl = New Pen(Color.Yellow, 0.1)
        Vpen = New Pen(Color.GreenYellow, 12)
        Cpen = New Pen(myColorBL, 12)
        C1Pen = New Pen(Color.Black, 12)
        Rpen = New Pen(Color.Red, 12)

        ' These Graphics objects are drawn on directly and kept for reuse; they must exist before
        ' VumeterClear runs.
        VG1 = VPB1.CreateGraphics
        VG2 = VPB2.CreateGraphics
        VG3 = VPB3.CreateGraphics

        Call VumeterClear()


        ' MainLog, made visible earlier during start-up, is hidden again unless this is
        ' player-only mode or ButFS1 is tagged "1".
        If Not JustPlayer And ButFS1.Tag <> "1" Then
            MainLog.Visible = False
        End If

        Call LessRecord()

    End Sub

    Sub RecElemente(ByVal Recelon As Boolean)


        If Recelon Then
            RecPannel.Visible = True
        Else
            RecPannel.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Shows or hides the six iQM link and list controls together.
    ''' </summary>
    Sub iqmElemente(ByVal Recelon As Boolean)


        If Recelon Then
            iQMLink.Visible = True
            iQMLinkLed.Visible = True
            iQMLIst.Visible = True
            iQMlistLed.Visible = True
            iQMablist.Visible = True
            iQMlab.Visible = True

        Else
            iQMLink.Visible = False
            iQMLinkLed.Visible = False
            iQMLIst.Visible = False
            iQMlistLed.Visible = False
            iQMablist.Visible = False
            iQMlab.Visible = False

        End If

    End Sub
    ''' <summary>
    ''' Only a second screen is counted, and only when there are exactly two. With one 1920x1080
    ''' screen the limits are 1920 and 540. With two such screens they are 3840 and 1080, because
    ''' the heights are averaged rather than added.
    ''' </summary>
    Sub BildschirmErmitteln()
        On Error Resume Next

        Dim ScreenNumber As Integer
        Dim D1 As New Drawing.Rectangle
        Dim D2 As New Drawing.Size
        Dim MyH1 As Integer
        Dim MyH2 As Integer
        Dim MyW1 As Integer
        Dim MyW2 As Integer

        Dim Screens() As Screen = Screen.AllScreens
        ScreenNumber = Screens.Length

        D1 = Screen.AllScreens(0).Bounds
        D2 = D1.Size
        MyW1 = D2.Width
        D1 = Screen.AllScreens(0).Bounds
        D2 = D1.Size
        MyH1 = D2.Height
        If ScreenNumber = 2 Then

            D1 = Screen.AllScreens(1).Bounds
            D2 = D1.Size
            MyW2 = D2.Width
            D1 = Screen.AllScreens(1).Bounds
            D2 = D1.Size
            MyH2 = D2.Height

        End If
        SchirmMaxX = MyW1 + MyW2
        SchirmMaxY = (MyH1 + MyH2) / 2


    End Sub

    Private Sub RecPosition_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Slidepos()
    End Sub

    ''' <summary>
    ''' Seeks the player to the slider value, mirrors it into the dictation trackbar, then reads
    ''' back the real position and writes it to the slider and the elapsed, remaining and absolute
    ''' time labels.
    ''' </summary>
    Sub Slidepos()
        Try

            Dictate.TrackBar2.Maximum = RecPosition2.Maximum
            MediaPlayer1.Ctlcontrols.currentPosition() = RecPosition2.Value
            Dictate.TrackBar2.Value = RecPosition2.Value
            Playcnt = MediaPlayer1.Ctlcontrols.currentPosition

            PlayRest = TrackDuration - Playcnt

            RecPosition2.Value = Playcnt

            Playsec = Int(Playcnt)

            ' Tenths are derived only below 32000 seconds. At 83.47 s Playsec is 83 and PlayUhun
            ' is 4, and the remaining label shows 10 - 4 = 6; when the tenths are 0, the remaining
            ' tenths are 0 as well.
            If Playcnt < 32000 Then
                Playsec = Int(Playcnt)
                PlayUhun = Int((Playcnt - Playsec) * 10)

                PlayDhun = Int(10 - PlayUhun)
                If PlayDhun = 10 Then PlayDhun = 0

            Else
                PlayUhun = 0
                PlayDhun = 0
            End If


            ' 3725.4 s gives hour 1, minute Int(62.09) - 60 = 2 and second 5, shown as
            ' "1:02:05.4".
            Playhour = Int(Playcnt / 3600)
            PlayMin = Int(Playcnt / 60) - (60 * Playhour)
            Playsec = Int(Playcnt - (3600 * Playhour) - (60 * PlayMin))

            NPlus.Text = Playhour.ToString("0") & ":" & PlayMin.ToString("00") & ":" & Playsec.ToString("00") & "." & PlayUhun.ToString("0")

            ' Once the position passes TrackDuration, the remaining-time label keeps its last
            ' text.
            If PlayRest >= 0 Then

                Playhour = Int(PlayRest / 3600)
                PlayMin = Int(PlayRest / 60) - (60 * Playhour)
                Playsec = Int(PlayRest - (3600 * Playhour) - (60 * PlayMin))

                Nminus.Text = Playhour.ToString("0") & ":" & PlayMin.ToString("00") & ":" & Playsec.ToString("00") & "." & PlayDhun.ToString("0")

            End If

            ' A nonzero TrackTime is added to the position for the absolute clock: TrackTime 36000
            ' and position 90 give "10:01:30".
            If TrackTime <> 0 Then

                StoricDummy = TrackTime + Playcnt
                Playhour = Int(StoricDummy / 3600)
                PlayMin = Int(StoricDummy / 60) - (60 * Playhour)
                Playsec = Int(StoricDummy - (3600 * Playhour) - (60 * PlayMin))

                Nstoric.Text = Playhour.ToString("00") & ":" & PlayMin.ToString("00") & ":" & Playsec.ToString("00") & "." & PlayUhun.ToString("0")
            Else
                Nstoric.Text = ""
            End If
        Catch ex As Exception
            Meldung("Error in Player Slider Control " & Str(Err.Number), True)

        End Try
    End Sub

    Private Sub ExitBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitBut.Click

        Dim myAnswer As MsgBoxResult


        ' The question is asked before On Error Resume Next, so only the shutdown steps skip
        ' errors.
        myAnswer = MsgBox("EXIT?", MsgBoxStyle.YesNo, "pelvovo Voice Recording Player")

        On Error Resume Next

        If myAnswer = MsgBoxResult.Yes Then

            Dim ret As Boolean
            Dim thisSecond As Integer

            FileClose(99)
            FileOpen(99, Pfad & "iPlay_Sys_Log.txt", OpenMode.Append, OpenAccess.ReadWrite)
            PrintLine(99, Now() & " User shut down")
            FileClose(99)
            PressEE()


            PosSichern()

            UserParameterSichern()

            CloseAdapter()

            If Konfig.NWDauto.Checked Then
                If Konfig.NWDrives.Text <> "" Then
                    RemoveNetworkDrive(Konfig.NWDrives.Text, Konfig.NWDpath.Text)
                End If

            End If


            Meldung("Shut down", True)

            MediaPlayer1.Dispose()

            NotifyIcon1.Dispose()

            Application.DoEvents()

            ' The SHP work folder and its contents are removed; Form1_Load creates it again on the
            ' next start.
            Directory.Delete(MySHP, True)

            ret = False

            ' Busy-waits until the seconds field is more than 2 ahead of the start. At a minute
            ' rollover thisSecond resets to 0, so starting at second 58 the loop ends at second 3,
            ' about five seconds later.
            thisSecond = Now().Second

            Do

                If Now().Second >= thisSecond Then

                    If (Now().Second - thisSecond) > 2 Then

                        ret = True

                    End If

                Else

                    thisSecond = 0

                End If

            Loop Until ret = True


            ' End stops the process straight after disposing the form, so no later code in this
            ' method runs.
            Me.Dispose(True)


            End

        End If

    End Sub

    ''' <summary>
    ''' Hovering or moving over the exit button shows a hand cursor and a 1-pixel border; leaving
    ''' restores both.
    ''' </summary>
    Private Sub ExitBut_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitBut.MouseHover
        Cursor.Current = Cursors.Hand
        ExitBut.FlatAppearance.BorderSize = 1

    End Sub
    Private Sub ExitBut_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitBut.MouseLeave
        Cursor.Current = Cursors.Default
        ExitBut.FlatAppearance.BorderSize = 0

    End Sub

    Private Sub ExitBut_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ExitBut.MouseMove
        Cursor.Current = Cursors.Hand
        ExitBut.FlatAppearance.BorderSize = 1

    End Sub

End Class
