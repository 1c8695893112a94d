' Konfig is a settings form whose handlers push its choices onto the main form Form1 and control
' when Form1's timers run again. AutoArrange centres several Form1 controls vertically in
' PanelSource and packs the visible ones into a row from left to right, then sizes the panel to
' fit. RestartMode shows the player controls and applies the delete, cut, copy and activity-log
' options. Saving requires the setup password whenever Form1.CentralPW is set. Each way of leaving
' the form hides it rather than closing it, and all but SaveStop finish in Reaarm_Main.
Partial Public Class Konfig
    Inherits System.Windows.Forms.Form

    Public Sub AutoArrange()
        ' Each control is centred as (panel height - control height) / 2; the result is a Double
        ' rounded to Integer, so 40 and 21 give 9.5, which rounds to 10.
        Form1.Normlist.Location = New System.Drawing.Point(Form1.Normlist.Location.X, ((Form1.PanelSource.Height - Form1.Normlist.Height) / 2))

        Form1.Period.Location = New System.Drawing.Point(Form1.Period.Location.X, ((Form1.PanelSource.Height - Form1.Period.Height) / 2))
        Form1.TagFilter.Location = New System.Drawing.Point(Form1.TagFilter.Location.X, ((Form1.PanelSource.Height - Form1.TagFilter.Height) / 2))

        ' These controls share a line with Period or TagFilter, so they must be placed after those
        ' two have been centred.
        Form1.S_Monat.Location = New System.Drawing.Point(Form1.S_Monat.Location.X, Form1.Period.Location.Y)
        Form1.MoreUser.Location = New System.Drawing.Point(Form1.MoreUser.Location.X, Form1.TagFilter.Location.Y)
        Form1.AFilter.Location = New System.Drawing.Point(Form1.AFilter.Location.X, Form1.TagFilter.Location.Y)
        Form1.BFilter.Location = New System.Drawing.Point(Form1.BFilter.Location.X, Form1.TagFilter.Location.Y)
        Form1.TANtext.Location = New System.Drawing.Point(Form1.TANtext.Location.X, Form1.TagFilter.Location.Y)

        Dim larg As Integer
        Dim ramount As Long
        larg = 4
        ' ramount is the next free X position in the row, with a gap of larg pixels after each
        ' shown control; e.g. Normlist at X=8 with width 100 gives 112.
        ramount = Form1.Normlist.Location.X + Form1.Normlist.Width + (larg)

        ' Each optional control is placed at the current ramount even when hidden, but only a
        ' visible one advances it. With LastNR 60 wide, the next control goes to 112+60+4=176.
        Form1.LastNR.Location = New System.Drawing.Point(ramount, Form1.Normlist.Location.Y)
        ' Val returns 0 for an empty or non-numeric entry, so LastNR is hidden in those cases.
        If Val(ShowLast.Text) > 0 Then
            Form1.LastNR.Visible = True
            ramount = ramount + Form1.LastNR.Width + larg
        Else
            Form1.LastNR.Visible = False
        End If

        Form1.SysFlist.Location = New System.Drawing.Point(ramount, Form1.Normlist.Location.Y)
        If PublicMark.Checked = True Then
            Form1.SysFlist.Visible = True
            ramount = ramount + Form1.SysFlist.Width + larg
        Else
            Form1.SysFlist.Visible = False
        End If


        Form1.MyFavList.Location = New System.Drawing.Point(ramount, Form1.Normlist.Location.Y)
        If MarkPersonal.Checked = True Then
            Form1.MyFavList.Visible = True
            ramount = ramount + Form1.MyFavList.Width + larg
        Else
            Form1.MyFavList.Visible = False
        End If

        Form1.iQMLink.Location = New System.Drawing.Point(ramount, Form1.Normlist.Location.Y)
        If Form1.iQMEnabled = True Then
            Form1.iQMLink.Visible = True
            ramount = ramount + Form1.iQMLink.Width + larg
        Else
            Form1.iQMLink.Visible = False
        End If

        If NormAudio.Checked = True Then
            Form1.JustPlay.Visible = True
        Else
            Form1.JustPlay.Visible = False
        End If

        ' When instant play is not allowed, Tag is set to "1" and IPlay is run before the button
        ' is hidden; DoEvents lets pending window messages be handled in between.
        If AllowInstantPlay.Checked = False Then
            Form1.InstantPlay.Tag = "1"
            Form1.IPlay()
            Application.DoEvents()
            Form1.InstantPlay.Visible = False
        Else
            Form1.InstantPlay.Visible = True
        End If

        Form1.Archiv.Location = New System.Drawing.Point(ramount, Form1.Normlist.Location.Y)
        If AllowBackup.Checked = True Then
            ' With the box ticked but a blank path after trimming, backup is off as when unticked,
            ' and Archiv is hidden and takes no room in the row.
            BUPath.Text = LTrim(RTrim(BUPath.Text))
            If BUPath.Text <> "" Then
                Form1.AllowBackup = True
                Form1.Archiv.Visible = True
                ramount = ramount + Form1.Archiv.Width + larg
            Else
                Form1.AllowBackup = False
                Form1.Archiv.Visible = False
            End If
        Else
            Form1.AllowBackup = False
            Form1.Archiv.Visible = False
        End If

        ' The panel width ends one gap of larg past the last visible control.
        Form1.PanelSource.Width = ramount

        Form1.RadioClick("Normlist")

        ' Works like InstantPlay above: with the box unticked, PlessCDR gets Tag "1" and
        ' LessRecord is called before the control is hidden.
        If ARecDetz.Checked = False Then
            Form1.PlessCDR.Tag = "1"
            Form1.LessRecord()
            Form1.PlessCDR.Visible = False
        ElseIf ARecDetz.Checked = True Then
            Form1.PlessCDR.Visible = True
        End If


    End Sub
    ''' <summary>
    ''' Shows the player controls on Form1. The delete, cut and copy controls follow their
    ''' checkboxes both ways, and StoreActivity mirrors ActivityLOG. JustSwitch is called last,
    ''' after every visibility change.
    ''' </summary>
    Public Sub RestartMode()
        Form1.Meldung("Player mode - select Period and press search", False)
        Form1.DateHeader.Visible = True
        Form1.IOin.Visible = True
        Form1.IOout.Visible = True
        Form1.AFilter.Visible = True
        Form1.BFilter.Visible = True
        Form1.Period.Visible = True
        Form1.TagFilter.Visible = True
        Form1.EE.Visible = True
        If AlDelete.Checked = True Then
            Form1.MLdel1.Visible = True
        Else
            Form1.MLdel1.Visible = False
        End If

        If AllCutOut.Checked = True Then
            Form1.MLauss1.Visible = True
        Else
            Form1.MLauss1.Visible = False
        End If


        If AlCopy.Checked = True Then
            Form1.MLcopy1.Visible = True
        Else
            Form1.MLcopy1.Visible = False
        End If

        If ActivityLOG.Checked = True Then
            Form1.StoreActivity = True
        Else
            Form1.StoreActivity = False
        End If
        Form1.LabEintr.Visible = True
        Form1.Panel1.Visible = True
        Form1.RecPosition2.Visible = True
        Form1.MyHelp.Visible = True
        Form1.JustSwitch()
    End Sub

    Private Sub ExitSave_Click(sender As Object, e As EventArgs) Handles ExitSave.Click
        readPlayerPW()
        ' With no central password set, saving needs no password at all; otherwise the typed
        ' PlayerPW must match exactly.
        If (Form1.CentralPW <> "") And (PlayerPW.Text <> Form1.CentralPW) Then
            MsgBox("Correct Setup Password required!", vbOKOnly, "WARNING - No setup save possible")
        Else
            setup_speichern()
            Me.Hide()
            Form1.PWTB.Visible = False
            ' TopMost is only ever set to True here, so unticking a box does not clear an existing
            ' TopMost.
            If FGmain.Checked = True Then
                Form1.TopMost = True
            End If
            If FGiqm.Checked = True Then
                RRliste.TopMost = True
            End If
            ' The key is copied to Form1 only after setup_speichern has run and the form is
            ' hidden.
            Form1.UserSchluessel = DecKey.Text

            Reaarm_Main()
        End If

    End Sub
    ''' <summary>
    ''' Shared by every exit path except SaveStop: restores SysStatus text from its Tag, calls
    ''' EjectDev, then restarts the PLTimer and httpTimer.
    ''' </summary>
    Private Sub Reaarm_Main()

        Form1.SysStatus.Text = Form1.SysStatus.Tag
        Form1.EjectDev()
        Form1.PLTimer.Enabled = True
        Form1.httpTimer.Enabled = True

    End Sub
    Private Sub Setup_Help_Click(sender As Object, e As EventArgs) Handles Setup_Help.Click

        ' If the help page cannot be opened, the error is ignored and the form stays as it is.
        On Error Resume Next
        Process.Start("http://wiki.vendor.example/index.php?title=Reference10:Voice_Player/Setup")
    End Sub

    Private Sub RepHttps_CheckedChanged(sender As Object, e As EventArgs)
        RepPres()
    End Sub
    Private Sub RepPres()

    End Sub

    Private Sub RepIPadr_TextChanged(sender As Object, e As EventArgs)
        RepPres()
    End Sub

    Private Sub SetBackup_Click(sender As Object, e As EventArgs) Handles SetBackup.Click
        Dim User_Result As DialogResult = FolderBrowserDialog1.ShowDialog()
        If User_Result = DialogResult.OK Then
            ' A trailing backslash is always appended to the chosen folder.
            BUPath.Text = FolderBrowserDialog1.SelectedPath & "\"
        End If

    End Sub

    Private Sub ExitNoSave_Click(sender As Object, e As EventArgs) Handles ExitNoSave.Click
        Me.Hide()
        Reaarm_Main()

    End Sub

    Private Sub Konfig_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling the close keeps this form instance alive for reuse, so the close button acts
        ' like ExitNoSave.
        e.Cancel = True
        Me.Hide()
        Reaarm_Main()

    End Sub
    ''' <summary>
    ''' Load runs only when the form is first shown; since the form is hidden rather than closed,
    ''' later openings do not refresh this drive list.
    ''' </summary>
    Private Sub Konfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form1.GetAvailNWdrives()
        NWDrives.Items.Clear()
        Dim BI As Integer
        ' Only entries 1 to 22 of MyDrives are read, and empty entries are skipped.
        For BI = 1 To 22
            If Form1.MyDrives(BI) <> "" Then
                NWDrives.Items.Add(Form1.MyDrives(BI))
            End If
        Next
    End Sub

    Private Sub NWDConnect_Click(sender As Object, e As EventArgs) Handles NWDConnect.Click
        ' With nothing selected in NWDrives, the button does nothing.
        If NWDrives.Text <> "" Then
            If Form1.NetworkDriveOK(NWDrives.Text) = True Then
                NWDstatus.Text = "Status: Connected!"
            Else
                If Form1.AddNetworkDrive(NWDrives.Text, NWDpath.Text, NWDuser.Text, NWDpass.Text) = True Then
                    NWDstatus.Text = "Status: Connected!"
                Else
                    NWDstatus.Text = "Status: Not connected"
                End If
            End If
            ' The status is checked again after any connect attempt, so the final text shows the
            ' drive's actual state rather than the result AddNetworkDrive returned.
            If Form1.NetworkDriveOK(NWDrives.Text) = True Then
                NWDstatus.Text = "Status: Connected!"
            Else
                NWDstatus.Text = "Status: Not connected"
            End If
        End If
    End Sub

    Private Sub NWDremove_Click(sender As Object, e As EventArgs) Handles NWDremove.Click
        If NWDrives.Text <> "" Then
            ' RemoveNetworkDrive is called only if the drive currently reports as connected; the
            ' status line is then refreshed from a new check.
            If Form1.NetworkDriveOK(NWDrives.Text) = True Then
                Form1.RemoveNetworkDrive(NWDrives.Text, NWDpath.Text)
            End If
            If Form1.NetworkDriveOK(NWDrives.Text) = True Then
                NWDstatus.Text = "Status: Connected!"
            Else
                NWDstatus.Text = "Status: Not connected"
            End If
        End If
    End Sub

    Private Sub HttpServer_CheckedChanged(sender As Object, e As EventArgs)
        ' When the HTTP server is ticked, the options it excludes are cleared and locked.
        ' Unticking only unlocks them; the values that were cleared are not restored.
        If HttpServer.Checked = True Then
            ShowLast.Text = ""
            ShowLast.Enabled = False
            MarkPersonal.Checked = False
            MarkPersonal.Enabled = False
            PublicMark.Checked = False
            PublicMark.Enabled = False
            AlCopy.Checked = False
            AlCopy.Enabled = False
            AlDelete.Checked = False
            AlDelete.Enabled = False
            AllCutOut.Checked = False
            AllCutOut.Enabled = False
            AlCopy.Checked = False
            AlCopy.Enabled = False
            AllowBackup.Checked = False
            AllowBackup.Enabled = False
        Else
            ShowLast.Enabled = True
            MarkPersonal.Enabled = True
            PublicMark.Enabled = True
            AlCopy.Enabled = True
            AlDelete.Enabled = True
            AllCutOut.Enabled = True
            AlCopy.Enabled = True
            AllowBackup.Enabled = True
        End If
    End Sub

    Private Sub SaveStop_Click(sender As Object, e As EventArgs) Handles SaveStop.Click
        readPlayerPW()
        If (Form1.CentralPW <> "") And (PlayerPW.Text <> Form1.CentralPW) Then
            MsgBox("Correct Setup Password required!", vbOKOnly, "WARNING - No setup save possible")
        Else
            ' End stops the program at once after saving, so neither FormClosing nor Reaarm_Main
            ' runs.
            setup_speichern()
            Me.Hide()
            End
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Explorer is started on Form1.Pfad; any error from Shell is ignored.
        On Error Resume Next
        Dim strShellCommand As String
        strShellCommand = "Explorer " & Form1.Pfad
        Shell(strShellCommand, vbNormalFocus)
    End Sub

    Private Sub SetPlayerPath_Click_1(sender As Object, e As EventArgs) Handles SetPlayerPath.Click
        Dim User_Result As DialogResult = FolderBrowserDialog1.ShowDialog()
        If User_Result = DialogResult.OK Then
            PlStorePath.Text = FolderBrowserDialog1.SelectedPath
            If PlStorePath.Text <> "" Then
                ' A backslash is added only if the path does not already end in one, so a drive
                ' root such as C:\ stays as it is.
                If Mid(PlStorePath.Text, Len(PlStorePath.Text), 1) <> "\" Then PlStorePath.Text = PlStorePath.Text + "\"
            End If
        End If
    End Sub

    Private Sub NWDrives_SelectedIndexChanged(sender As Object, e As EventArgs) Handles NWDrives.SelectedIndexChanged
    End Sub

    Private Sub ShowPW_CheckedChanged(sender As Object, e As EventArgs) Handles ShowPW.CheckedChanged
        ' Ticked shows the password as typed; unticked masks each character with *.
        If ShowPW.Checked = True Then
            PSpassword.PasswordChar = ""
        Else
            PSpassword.PasswordChar = "*"
        End If
    End Sub

    Private Sub ShowRP_CheckedChanged(sender As Object, e As EventArgs) Handles ShowRP.CheckedChanged
        ' Works the same way as ShowPW, for RecPassword.
        If ShowRP.Checked = True Then
            RecPassword.PasswordChar = ""
        Else
            RecPassword.PasswordChar = "*"
        End If
    End Sub
End Class
