Imports System.Reflection

''' <summary>The settings dialog Konfig, the setup password, the user lock, network drives
''' and the user settings, driven through the default forms and their controls.</summary>
Public Class SettingsTests
    ''' <summary>
    ''' The dialog's default instance, so every test and Kept share one Konfig form whose control
    ''' values persist between tests unless Kept puts them back.
    ''' </summary>
    Private Shared ReadOnly Property K As ixbeDex.Konfig
        Get
            Return ixbeDex.My.MyProject.Forms.Konfig
        End Get
    End Property

    ''' <summary>
    ''' Joined by plain concatenation, so Pfad must already end with a path separator for this to
    ''' name a file inside the settings folder.
    ''' </summary>
    Private Shared ReadOnly Property SetupFile As String
        Get
            Return UI.Pfad & "iPlayer_Setup.xml"
        End Get
    End Property

    ''' <summary>Runs the test body on the UI thread and puts the settings back as they were: the
    ''' dialog's values, iPlayer_Setup.xml and the main window's lock, prompt and size.</summary>
    Private Shared Sub Kept(body As Action(Of ixbeDex.Form1))
        ' UI.Run waits for the whole body, and an assertion failing inside body still passes
        ' through the Finally block before Run rethrows it to the test.
        UI.Run(Sub()
                   Dim f = UI.Main()
                   ' Each body starts with the password prompt hidden, so its own assertions on
                   ' PWTB.Visible see only what the body causes.
                   f.PWTB.Visible = False
                   ' Nothing when the file does not exist yet; the Finally block then deletes the
                   ' file rather than writing it back.
                   Dim before As Byte() = If(File.Exists(SetupFile), File.ReadAllBytes(SetupFile), Nothing)
                   ' Saving first turns the dialog's current control values into file bytes, which
                   ' is how Kept snapshots the dialog; it also guarantees the file exists for the
                   ' read on the next line.
                   K.setup_speichern()
                   Dim values = File.ReadAllBytes(SetupFile)
                   Dim size = f.Size, compact = f.PlessCDR.Tag, details = f.PlessCDR.Visible
                   Try
                       body(f)
                   Finally
                       ' Writing the snapshot and reading it with setup_lesen puts the dialog's
                       ' controls back to their values before the test, whatever the body typed or
                       ' saved.
                       File.WriteAllBytes(SetupFile, values)
                       ' Cleared before reading, as the save test does before its own read;
                       ' afterwards the main window takes its key from the dialog's DecKey box.
                       f.UserSchluessel = ""
                       K.setup_lesen()
                       f.UserSchluessel = K.DecKey.Text
                       If K.Visible Then K.ExitNoSave.PerformClick()     ' as the user leaves it: the main window's timers run again
                       ' Done after setup_lesen, so the dialog keeps the snapshot values while the
                       ' disk gets back the exact bytes it held before the test.
                       If before Is Nothing Then File.Delete(SetupFile) Else File.WriteAllBytes(SetupFile, before)
                       ' Unlocks and uncovers the window whatever lock or prompt state the body
                       ' ended in.
                       f.UserLock = False
                       f.Deckel.Visible = False
                       f.PWTB.Visible = False
                       f.PLabel1.Visible = False
                       f.PlessCDR.Tag = compact        ' ARecDetz on and off again leaves the compact height
                       f.PlessCDR.Visible = details
                       ' The window size is set last, after the details panel state.
                       f.Size = size
                   End Try
               End Sub)
    End Sub

    ''' <summary>Types the text into the box and presses Enter.</summary>
    Private Shared Sub Enter(box As TextBox, text As String)
        box.Text = text
        ' OnKeyDown is protected, so it is reached through reflection; invoking it raises the
        ' box's KeyDown handlers as a real Enter would, without needing focus or a window message.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyEventArgs(Keys.Enter)})
        ' Lets messages queued by the handlers run before the caller asserts.
        UI.Pump(0.2)
    End Sub

    ''' <summary>GoKonfig, then Setup in the ContSetup menu, as a user opens the settings.</summary>
    Private Shared Sub OpenSetup(f As ixbeDex.Form1)
        f.GoKonfig.PerformClick()
        ' Waits up to 0.3 seconds for the menu; the result is ignored, so a menu that never shows
        ' only surfaces as a later failed assertion.
        UI.Pump(0.3, Function() f.ContSetup.Visible)
        ' Mono raises ItemClicked only for a mouse click, not for PerformClick.
        GetType(ToolStrip).GetMethod("OnItemClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.ContSetup, {New ToolStripItemClickedEventArgs(f.Setup)})
        UI.Pump(0.3)
    End Sub

    ''' <summary>
    ''' Without a setup password the dialog opens at once; with one, the prompt appears instead, and
    ''' a wrong entry closes the prompt without opening the dialog.
    ''' </summary>
    <Fact>
    Sub SetupOpensTheDialogAndAsksForTheSetupPassword()
        Kept(Sub(f)
                 K.PlayerPW.Text = ""
                 OpenSetup(f)
                 Assert.True(K.Visible)
                 Assert.Equal("SETUP OPEN!", f.SysStatus.Text)
                 ' Closes without saving so the next OpenSetup starts from a hidden dialog.
                 K.ExitNoSave.PerformClick()

                 ' Set only on the control, never saved; Kept reads the snapshot back afterwards.
                 K.PlayerPW.Text = "Geheim1"
                 OpenSetup(f)
                 Assert.True(f.PWTB.Visible)
                 Assert.False(K.Visible)
                 Enter(f.PWTB, "falsch")
                 Assert.False(K.Visible)
                 Assert.False(f.PWTB.Visible)
                 ' A failed entry has hidden the prompt, so the menu has to be opened again before
                 ' the right password can be typed.
                 OpenSetup(f)
                 Enter(f.PWTB, "Geheim1")
                 Assert.True(K.Visible)
             End Sub)
    End Sub

    ''' <summary>
    ''' Changes every stored field, saves, checks the file holds none of them in clear form, then
    ''' blanks the dialog and expects a read to restore each one.
    ''' </summary>
    <Fact>
    Sub SaveWritesEveryFieldEncryptedAndTheNextStartReadsItBack()
        Kept(Sub(f)
                 K.PlayerPW.Text = ""
                 OpenSetup(f)
                 ' Every attribute of the file names the dialog control that it keeps.
                 Dim fields = XDocument.Load(SetupFile).Root.Elements().Attributes().Select(Function(a) K.Controls.Find(a.Name.LocalName, True).Single()).ToList()
                 Dim typed As New Dictionary(Of Control, String)
                 For i = 0 To fields.Count - 1
                     If TypeOf fields(i) Is CheckBox Then
                         DirectCast(fields(i), CheckBox).Checked = Not DirectCast(fields(i), CheckBox).Checked
                     Else
                         ' Each text field gets a distinct number, such as "103" for the third
                         ' field (i = 2), so two fields swapped on save or read would show.
                         fields(i).Text = (101 + i).ToString()
                     End If
                     ' Checkboxes are recorded as "True" or "False" so both kinds compare as
                     ' strings when read back.
                     typed(fields(i)) = If(TypeOf fields(i) Is CheckBox, DirectCast(fields(i), CheckBox).Checked.ToString(), fields(i).Text)
                 Next
                 K.ExitSave.PerformClick()
                 Assert.False(K.Visible)
                 For Each a In XDocument.Load(SetupFile).Root.Elements().Attributes()
                     ' No attribute may hold ON, OFF or the typed value itself, so every field
                     ' must be stored encoded rather than as entered.
                     Assert.DoesNotContain(a.Value, {"ON", "OFF", typed(K.Controls.Find(a.Name.LocalName, True)(0))})
                 Next
                 ' Saving also hands values to the main window: the store folder and the header
                 ' text.
                 Assert.Equal(K.PlStorePath.Text, f.StoreRoot)
                 Assert.Equal(K.PlayerName.Text, f.RHeader.Text)
                 Assert.True(f.LastNR.Visible)        ' AutoArrange: ShowLast is above 0

                 For Each c In fields
                     ' Blanks every field so the read has to refill each one from the file.
                     If TypeOf c Is CheckBox Then DirectCast(c, CheckBox).Checked = Not DirectCast(c, CheckBox).Checked Else c.Text = ""
                 Next
                 f.UserSchluessel = ""          ' as Start_up reads the setup
                 K.setup_lesen()
                 For Each c In fields
                     Assert.Equal(typed(c), If(TypeOf c Is CheckBox, DirectCast(c, CheckBox).Checked.ToString(), c.Text))
                 Next
             End Sub)
    End Sub

    <Fact>
    Sub LeavingWithoutSaveKeepsTheFile()
        Kept(Sub(f)
                 K.PlayerPW.Text = ""
                 ' Kept has already saved, so the file exists and these bytes are the baseline.
                 Dim saved = File.ReadAllBytes(SetupFile)
                 OpenSetup(f)
                 K.PlayerName.Text = "Nicht speichern"
                 K.ExitNoSave.PerformClick()
                 Assert.False(K.Visible)
                 OpenSetup(f)
                 ' Closing the window must hide the dialog rather than dispose it, since the
                 ' default instance is reused, and must clear the "SETUP OPEN!" status.
                 K.Close()
                 UI.Pump(0.3)
                 Assert.False(K.Visible)
                 Assert.False(K.IsDisposed)
                 Assert.NotEqual("SETUP OPEN!", f.SysStatus.Text)
                 ' Neither way of leaving may touch the file, down to the byte.
                 Assert.Equal(saved, File.ReadAllBytes(SetupFile))
             End Sub)
    End Sub

    <Fact>
    Sub FolderButtonsTakeTheChosenFolder()
        Kept(Sub(f)
                 K.PlayerPW.Text = ""
                 OpenSetup(f)
                 ' Inside the temporary home folder, so the chosen path exists and belongs to this
                 ' run.
                 Dim chosen = Path.Combine(UI.Home, "Ablage")
                 Directory.CreateDirectory(chosen)
                 ' The folder dialog is modal: a timer in its message loop presses its OK button.
                 Dim choose = Sub(page As TabPage, button As Button)
                                  ' Each button sits on its own tab, so that page is selected
                                  ' before the click.
                                  K.DataSource.SelectedTab = page
                                  K.FolderBrowserDialog1.SelectedPath = chosen
                                  ' The tick runs inside the modal dialog's message loop on this
                                  ' thread, which is what lets it reach the dialog while
                                  ' PerformClick is still blocked.
                                  Dim t As New Timer With {.Interval = 300}
                                  AddHandler t.Tick, Sub()
                                                         t.Stop()
                                                         ' The most recently opened modal form is taken to be
                                                         ' the folder dialog; pressing its accept button
                                                         ' returns the SelectedPath set above.
                                                         Application.OpenForms.Cast(Of Form).Last(Function(d) d.Modal).AcceptButton.PerformClick()
                                                     End Sub
                                  t.Start()
                                  button.PerformClick()
                              End Sub
                 choose(K.TabPage8, K.SetPlayerPath)
                 ' The stored path gets a trailing backslash appended to the chosen folder.
                 Assert.Equal(chosen & "\", K.PlStorePath.Text)
                 choose(K.TabPage3, K.SetBackup)
                 Assert.Equal(chosen & "\", K.BUPath.Text)
             End Sub)
    End Sub

    <Fact>
    Sub UserLockCoversTheWindowUntilTheRightPassword()
        Kept(Sub(f)
                 K.PlayerPW.Text = ""
                 OpenSetup(f)
                 ' Two passwords are saved; the lock button only appears once they are.
                 K.UserPW.Text = "Sperre1"
                 K.UserPW2.Text = "Sperre2"
                 K.ExitSave.PerformClick()
                 Assert.True(f.UserSperre.Visible)

                 ' The first click locks and covers the window; the next click opens a masked
                 ' password prompt.
                 f.UserSperre.PerformClick()
                 Assert.True(f.UserLock)
                 Assert.True(f.Deckel.Visible)
                 f.UserSperre.PerformClick()
                 Assert.True(f.PWTB.Visible)
                 Assert.Equal("*"c, f.PWTB.PasswordChar)
                 f.PWTB.Text = "Sperre1"
                 f.UserSperre.PerformClick()    ' a click in place of Enter skips no password
                 Assert.True(f.UserLock)
                 ' A wrong first password keeps the lock and the cover in place.
                 Enter(f.PWTB, "falsch")
                 Assert.True(f.UserLock)
                 Assert.True(f.Deckel.Visible)
                 f.UserSperre.PerformClick()
                 ' The right first password keeps the prompt open for the second; only both in
                 ' order unlock.
                 Enter(f.PWTB, "Sperre1")
                 Assert.True(f.PWTB.Visible)    ' then password 2
                 Enter(f.PWTB, "Sperre2")
                 Assert.False(f.UserLock)
                 Assert.False(f.Deckel.Visible)
             End Sub)
    End Sub

    <Fact>
    Sub NetworkDriveIsMappedAndRemovedWithTheStatusFollowing()
        ' The `net` stand-in is found by name on the PATH, as the README's start command sets it.
        Dim stubs = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/net"))
        ' The test's net directory goes ahead of the existing entries so the program's net command
        ' resolves to it; the Contains check stops repeated runs from adding it twice, and ":" is
        ' the Unix separator.
        If Not Environment.GetEnvironmentVariable("PATH").Contains(stubs) Then Environment.SetEnvironmentVariable("PATH", stubs & ":" & Environment.GetEnvironmentVariable("PATH"))
        Kept(Sub(f)
                 K.PlayerPW.Text = ""
                 OpenSetup(f)
                 K.DataSource.SelectedTab = K.TabPage7
                 K.NWDrives.Text = "X:"
                 K.NWDpath.Text = "ablage"       ' no share: net fails
                 K.NWDuser.Text = "anna"
                 K.NWDpass.Text = "pw1"
                 K.NWDConnect.PerformClick()
                 Assert.Equal("Status: Not connected", K.NWDstatus.Text)
                 ' The last log line must not report a successful mapping after the failed
                 ' attempt.
                 Assert.DoesNotContain("Mapping o.k.", File.ReadAllLines(UI.Pfad & "iPlay_Sys_Log.txt").Last())
                 ' A UNC share path, which succeeds and flips the status to connected.
                 K.NWDpath.Text = "\\ablage\aufnahmen"
                 K.NWDConnect.PerformClick()
                 Assert.Equal("Status: Connected!", K.NWDstatus.Text)
                 K.NWDremove.PerformClick()
                 Assert.Equal("Status: Not connected", K.NWDstatus.Text)
             End Sub)
    End Sub

    ''' <summary>
    ''' Changes volume, tag filter, looping and direction, saves them the way leaving the program
    ''' does, changes them again, then expects the reload to bring back the saved values.
    ''' </summary>
    <Fact>
    Sub UserSettingsAndPositionAreSavedAndRestored()
        UI.Run(Sub()
                   Dim f = UI.Main()
                   Dim userFile = UI.Pfad & "iPlayer_User_Setup.xml"
                   Dim before As Byte() = If(File.Exists(userFile), File.ReadAllBytes(userFile), Nothing)
                   ' Restored in the Finally block; the user file is restored from its bytes, or
                   ' deleted if it did not exist.
                   Dim volume = f.Volsumme2.Value, tagFilter = f.TagFilter.Text, looping = f.Looping1.Tag
                   ' ExitBut saves them after its MsgBox and ends the program with End, so the test
                   ' calls the two steps that it takes.
                   Dim exitSteps = Sub()
                                       For Each name In {"PosSichern", "UserParameterSichern"}
                                           ' Both methods are private, hence the NonPublic lookup;
                                           ' order matters, since the position file is checked
                                           ' afterwards.
                                           GetType(ixbeDex.Form1).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
                                       Next
                                   End Sub
                   Try
                       f.Volsumme2.Value = 37
                       f.TagFilter.Text = "07"
                       f.Looping1.PerformClick()
                       ' The looping state is recorded after the click, so the reload must
                       ' reproduce that exact tag.
                       Dim loopOn = f.Looping1.Tag
                       ' Out then in leaves the direction at "I", which the reload must keep.
                       f.IOout.PerformClick()
                       f.IOin.PerformClick()
                       exitSteps()
                       f.Volsumme2.Value = 90
                       f.TagFilter.Text = ""
                       f.Looping1.PerformClick()
                       f.UserParameterLaden()
                       Assert.Equal(37, f.Volsumme2.Value)
                       Assert.Equal("07", f.TagFilter.Text)
                       Assert.Equal(loopOn, f.Looping1.Tag)
                       Assert.Equal("I", f.IOdir)
                       ' The position file holds X and Y on two lines, trimmed before comparing
                       ' with the window location.
                       Assert.Equal({f.Location.X.ToString(), f.Location.Y.ToString()}, File.ReadAllLines(UI.Pfad & "PlayerPos.txt").Select(Function(l) l.Trim()).ToArray())
                   Finally
                       f.Volsumme2.Value = volume
                       f.TagFilter.Text = tagFilter
                       ' Looping is clicked back only when it differs, since each click toggles
                       ' it.
                       If f.Looping1.Tag <> looping Then f.Looping1.PerformClick()
                       If f.IOdir = "I" Then f.IOin.PerformClick()
                       If before Is Nothing Then File.Delete(userFile) Else File.WriteAllBytes(userFile, before)
                   End Try
               End Sub)
    End Sub
End Class
