Imports System.Xml
Imports System.Text
Imports System.IO
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the user settings as UTF-16 XML to iPlayer_User_Setup.xml under Pfad, replacing any
    ''' earlier file. All values go as attributes of one General element, and UserParameterLaden
    ''' reads them back in file order. ExitBut_Click calls it during shut-down, after PosSichern.
    ''' Toggles are stored as "ON"/"OFF", and each one is read from the same control property or
    ''' flag that the loader sets.
    ''' </summary>
    Private Sub UserParameterSichern()
        Dim writer As XmlTextWriter = Nothing
        Try
            Meldung("save user parameter", False)
            Dim Unic As New System.Text.UnicodeEncoding()
            ' The UnicodeEncoding passed here makes the writer emit UTF-16 with a matching
            ' encoding declaration, which XmlTextReader detects on load.
            writer = New XmlTextWriter(Pfad + "iPlayer_User_Setup.xml", Unic)
            With writer
                .Formatting = Formatting.Indented
                .Indentation = 4
                .WriteStartDocument()
                .WriteStartElement("User_Setup")

                .WriteStartElement("General")
                ' The volume is written twice, as Volume here and as LastVolVal further down. On
                ' load, LastVolVal comes later in the file, so its value is the one Volsumme2 ends
                ' up with. Volume also sets VolVal.Tag.
                .WriteAttributeString("Volume", Volsumme2.Value.ToString)
                'now store special  parameter
                If showDirflag = True Then
                    .WriteAttributeString("Show", "ON")
                Else
                    .WriteAttributeString("Show", "OFF")
                End If
                ' SOS_Play is read from the button's border colour, not from a flag. On load, "ON"
                ' calls IPlay() at once instead of restoring a colour.
                If InstantPlay.FlatAppearance.BorderColor = MyColorON Then
                    .WriteAttributeString("SOS_Play", "ON")
                Else
                    .WriteAttributeString("SOS_Play", "OFF")
                End If
                If Looping1.Tag = "1" Then
                    .WriteAttributeString("Loop", "ON")
                Else
                    .WriteAttributeString("Loop", "OFF")
                End If
                If BeepButt.ForeColor = MyColorON Then
                    .WriteAttributeString("Beep", "ON")
                Else
                    .WriteAttributeString("Beep", "OFF")
                End If
                ' A VolVal text of "--" is the mute marker that Start_up also checks before it
                ' mutes the player.
                If VolVal.Text = "--" Then
                    .WriteAttributeString("Mute", "ON")
                Else
                    .WriteAttributeString("Mute", "OFF")
                End If
                ' IoIn and IoOut come from the button tags "I" and "O". On load each one clears
                ' the other's tag when it is "ON", and IoOut is applied second.
                If IOin.Tag = "I" Then
                    .WriteAttributeString("IoIn", "ON")
                Else
                    .WriteAttributeString("IoIn", "OFF")
                End If
                If IOout.Tag = "O" Then
                    .WriteAttributeString("IoOut", "ON")
                Else
                    .WriteAttributeString("IoOut", "OFF")
                End If
                If ButX2.FlatAppearance.BorderColor = MyColorON Then
                    .WriteAttributeString("ButX2", "ON")
                Else
                    .WriteAttributeString("ButX2", "OFF")
                End If
                If JustPlayer = True Then
                    .WriteAttributeString("JustPlayer", "ON")
                Else
                    .WriteAttributeString("JustPlayer", "OFF")
                End If
                If DownCNT = True Then
                    .WriteAttributeString("DownCNT", "ON")
                Else
                    .WriteAttributeString("DownCNT", "OFF")
                End If
                ' AbisZ is written "ON" when DateHeader.Tag is empty and "OFF" for any other tag
                ' value.
                If DateHeader.Tag = "" Then
                    .WriteAttributeString("AbisZ", "ON")
                Else
                    .WriteAttributeString("AbisZ", "OFF")
                End If
                ' These free texts are stored as they are. The writer escapes quotes and angle
                ' brackets inside attribute values, so any text round-trips.
                .WriteAttributeString("BrowsePath", BrowseDir.Text)
                .WriteAttributeString("TagFilter", TagFilter.Text)
                .WriteAttributeString("Periode", Period.Text)
                ' These are the stored presets that SetMyVolume applies when SMyVol is on. The
                ' Last* values below hold the slider positions at save time.
                .WriteAttributeString("MyVolVal", MyVolVal.ToString)
                .WriteAttributeString("MyleftVal", MyleftVal.ToString)
                .WriteAttributeString("MyRightVal", MyRightVal.ToString)
                .WriteAttributeString("LastVolVal", Volsumme2.Value.ToString)
                .WriteAttributeString("LastleftVal", LeftVolume2.Value.ToString)
                .WriteAttributeString("LastRightVal", RightVolume2.Value.ToString)
                If SMyVol = True Then
                    .WriteAttributeString("SMyVol", "ON")
                Else
                    .WriteAttributeString("SMyVol", "OFF")
                End If
                ' Tag.ToString needs a non-Nothing tag. Start_up replaces Nothing tags on these
                ' three controls with "". A Nothing tag here would end the save in the Catch block
                ' with the file cut short. WenAudio and PlessVolume hold the same tag.
                .WriteAttributeString("WenAudio", PlessVolume.Tag.ToString)
                .WriteAttributeString("WenRecord", PlessCDR.Tag.ToString)
                .WriteAttributeString("PlessVolume", PlessVolume.Tag.ToString)
                .WriteAttributeString("LessDir", LessDir.Tag.ToString)
                .WriteEndElement()
                'save user parameter
                .Close()

            End With
        Catch ex As Exception
            ' The writer is closed on failure too, so the file handle is released before the log
            ' file is opened.
            If writer IsNot Nothing Then writer.Close()
            If Err.Number <> 0 Then
                ' The warning goes to iRecorder_Event_Log.txt through file number 99, the number
                ' the start-up and exit log writes also use.
                FileOpen(99, Pfad + "iRecorder_Event_Log.txt", OpenMode.Append, OpenAccess.ReadWrite)
                PrintLine(99, Now & " Warning:" & Str(Err.Number) & " <error in Saving User Parameter")
                FileClose(99)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Reads iPlayer_User_Setup.xml and applies each attribute of the General element to controls
    ''' and fields in the order it appears in the file. Start_up calls it before JustSwitch, volume
    ''' set-up and Aufzu, which then rely on these values. A missing or malformed file, or a value
    ''' that fails to convert, raises an error that one of the two Catch blocks takes. Attributes
    ''' applied before that point keep their new values, and all later ones keep whatever they held
    ''' before.
    ''' </summary>
    Public Sub UserParameterLaden()
        Try
            Meldung("reading user setup", False)
            Dim reader As XmlReader
            Dim Element As String
            reader = New XmlTextReader(Pfad + "iPlayer_User_Setup.xml")
            With reader
                Try
                    While .Read()
                        'Loop through the XML file
                        Select Case .NodeType
                            Case XmlNodeType.Element
                                Element = reader.Name
                                ' Only a General element that has attributes is handled. Every
                                ' other element and node type is passed over by the outer Read
                                ' loop.
                                If Element = "General" AndAlso reader.AttributeCount > 0 Then
                                    ' MoveToNextAttribute returns False after the last attribute,
                                    ' which ends this loop. The next Read then moves on from the
                                    ' element.
                                    Do Until Not reader.MoveToNextAttribute
                                        Select Case reader.Name
                                            Case "Volume"
                                                ' The attribute string is converted to a number
                                                ' implicitly. A non-numeric value, or one the
                                                ' control rejects, raises an error, and because the
                                                ' Catch is outside both loops, reading stops there.
                                                Volsumme2.Value = reader.Value
                                                VolVal.Tag = Volsumme2.Value
                                            Case "Show"
                                                If reader.Value = "ON" Then
                                                    Normlist.BackgroundImage = My.Resources.rufliste_aktiv
                                                    showDirflag = True
                                                Else
                                                    Normlist.BackgroundImage = My.Resources.rufliste_inaktiv
                                                    showDirflag = False
                                                End If
                                            Case "SOS_Play"
                                                If reader.Value = "ON" Then
                                                    IPlay()
                                                End If
                                            Case "Loop"
                                                If reader.Value = "ON" Then
                                                    Looping1.Tag = "1"
                                                    Looping1.BackgroundImage = My.Resources.LoopEin01
                                                Else
                                                    Looping1.Tag = ""
                                                    Looping1.BackgroundImage = My.Resources.LoopAus01
                                                End If
                                            Case "Beep"
                                                If reader.Value = "ON" Then
                                                    BeepButt.ForeColor = MyColorON
                                                    ' The beep button is hidden whatever the value. The
                                                    ' state lives on in its ForeColor and in
                                                    ' Beep3.Checked.
                                                    BeepButt.Visible = False
                                                    Beep3.Checked = True
                                                Else
                                                    BeepButt.ForeColor = Color.White
                                                    BeepButt.Visible = False
                                                    Beep3.Checked = False
                                                End If
                                            Case "Mute"
                                                ' Only "ON" is acted on. With "OFF", VolVal.Text
                                                ' keeps its current text.
                                                If reader.Value = "ON" Then
                                                    VolVal.Text = "--"
                                                End If
                                            Case "IoIn"
                                                ' IoIn "ON" selects input and resets IoOut, setting
                                                ' IOdir to "I". If both attributes are "ON", IoOut,
                                                ' which comes later, wins: IOdir ends as "O" and
                                                ' IOin.Tag as "". With IoIn "OFF", IOdir is left
                                                ' unchanged.
                                                If reader.Value = "ON" Then
                                                    IOin.Tag = "I"
                                                    IOdir = "I"
                                                    IOin.BackgroundImage = My.Resources.hoerer_gruen_IN
                                                    IOout.Tag = ""
                                                    IOout.BackgroundImage = My.Resources.hoerer_grau_out
                                                Else
                                                    IOin.Tag = ""
                                                    IOin.BackgroundImage = My.Resources.hoerer_grau_in
                                                End If
                                            Case "IoOut"
                                                If reader.Value = "ON" Then
                                                    IOout.BackgroundImage = My.Resources.hoerer_gruen_out
                                                    IOdir = "O"
                                                    IOout.Tag = "O"
                                                    IOin.Tag = ""
                                                    IOin.BackgroundImage = My.Resources.hoerer_grau_in
                                                Else
                                                    IOout.BackgroundImage = My.Resources.hoerer_grau_out
                                                    IOout.Tag = ""
                                                End If
                                            Case "ButX2"
                                                If reader.Value = "ON" Then
                                                    ' ButX2 "ON" also sets PegelMalZwei, so the border
                                                    ' colour and that flag are always set together.
                                                    ButX2.FlatAppearance.BorderColor = MyColorON
                                                    PegelMalZwei = True
                                                Else
                                                    ButX2.FlatAppearance.BorderColor = Color.DarkGray
                                                    PegelMalZwei = False
                                                End If
                                            Case "DownCNT"
                                                If reader.Value = "ON" Then
                                                    DownCNT = True
                                                Else
                                                    DownCNT = False
                                                End If
                                            Case "JustPlayer"
                                                If reader.Value = "ON" Then
                                                    JustPlayer = True
                                                Else
                                                    JustPlayer = False
                                                End If
                                            Case "BrowsePath"
                                                BrowseDir.Text = reader.Value
                                            Case "TagFilter"
                                                TagFilter.Text = reader.Value
                                            Case "Periode"
                                                Period.Text = reader.Value
                                                ' Periode mirrors the restored combo text, so code
                                                ' that reads the field sees the loaded period
                                                ' without querying the control.
                                                Periode = Period.Text
                                            Case "AbisZ"
                                                If reader.Value = "ON" Then
                                                    ' An "ON" value sets DateHeader.Tag to "1" and "OFF"
                                                    ' sets it to "". AZex is then called for either
                                                    ' value.
                                                    DateHeader.Tag = "1"
                                                Else
                                                    DateHeader.Tag = ""
                                                End If
                                                Call AZex()

                                            Case "MyVolVal"
                                                ' An empty value falls back to 50. A non-numeric
                                                ' value gives 0 through Val, and SetMyVolume treats
                                                ' 0 as "no preset" and returns early.
                                                If reader.Value = "" Then
                                                    MyVolVal = 50
                                                Else
                                                    MyVolVal = Val(reader.Value)
                                                End If
                                            Case "MyleftVal"
                                                If reader.Value = "" Then
                                                    MyleftVal = 50
                                                Else
                                                    MyleftVal = Val(reader.Value)
                                                End If
                                            Case "MyRightVal"
                                                If reader.Value = "" Then
                                                    MyRightVal = 50
                                                Else
                                                    MyRightVal = Val(reader.Value)
                                                End If
                                            Case "LastVolVal"
                                                If reader.Value = "" Then
                                                    ' The fallback for the master volume is 100. The
                                                    ' left and right sliders fall back to 50.
                                                    Volsumme2.Value = 100
                                                Else
                                                    Volsumme2.Value = Val(reader.Value)
                                                End If
                                            Case "LastleftVal"
                                                If reader.Value = "" Then
                                                    LeftVolume2.Value = 50
                                                Else
                                                    LeftVolume2.Value = Val(reader.Value)
                                                End If
                                            Case "LastRightVal"
                                                If reader.Value = "" Then
                                                    RightVolume2.Value = 50
                                                Else
                                                    RightVolume2.Value = Val(reader.Value)
                                                End If
                                            Case "SMyVol"
                                                If reader.Value = "ON" Then
                                                    SMyVol = True
                                                Else
                                                    SMyVol = False
                                                End If
                                            Case "WenAudio"
                                                ' WenAudio and PlessVolume both set PlessVolume.Tag,
                                                ' so the attribute that appears later in the file
                                                ' decides the tag.
                                                PlessVolume.Tag = reader.Value
                                            Case "WenRecord"
                                                PlessCDR.Tag = reader.Value
                                            Case "PlessVolume"
                                                PlessVolume.Tag = reader.Value
                                            Case "LessDir"
                                                LessDir.Tag = reader.Value
                                        End Select
                                    Loop
                                End If
                        End Select
                    End While
                    ' The reader is closed on both the normal and the failing path, so the file is
                    ' not left locked for the next save.
                    reader.Close()
                Catch ex As Exception
                    reader.Close()
                End Try
            End With
        Catch ex As Exception
            ' This outer Catch takes errors from outside the inner block, for example while the
            ' reader is being created, and only reports them as a message.
            Call Meldung("Error in reading User Setup", False)
        End Try
    End Sub

    ''' <summary>
    ''' Pushes the volume sliders into the display labels, the balance and the player. A MyVolVal of
    ''' 0 means no preset, and nothing is changed. With SMyVol on, the stored presets replace the
    ''' slider values first. The labels show 100 minus the master value, and 100 minus twice each
    ''' side value. For example, master 70 gives "30", side 20 gives "60" and side 50 gives "0".
    ''' This also replaces a "--" mute marker in VolVal with a number.
    ''' </summary>
    Private Sub SetMyVolume()
        ' If one of the steps fails, for example a preset outside a slider's range, that step is
        ' skipped and the rest still run.
        On Error Resume Next
        If MyVolVal = 0 Then Exit Sub
        If SMyVol = True Then
            Volsumme2.Value = MyVolVal
            LeftVolume2.Value = MyleftVal
            RightVolume2.Value = MyRightVal
        End If
        VolVal.Text = (100 - Volsumme2.Value).ToString
        leftVal.Text = (100 - (LeftVolume2.Value * 2)).ToString
        RightVal.Text = (100 - (RightVolume2.Value * 2)).ToString
        Call Set_Balance()
        MediaPlayer1.settings.volume = Volsumme2.Value
    End Sub

    ''' <summary>
    ''' Opens the setup dialog behind a password in two calls. The first call shows the empty
    ''' password box and returns. The next call hides the box and checks what was typed. An empty
    ''' local password opens setup at once, without the box.
    ''' </summary>
    Private Sub oeffnesetup()
        Try
            PLabel1.Text = "Setup"
            ToolTip1.SetToolTip(PWTB, "Enter Setup Password")
            LocalPW = Konfig.PlayerPW.Text
            If LocalPW = "" Then
                Call GoToSetup()
                Exit Sub
            End If
            If PWTB.Visible = False Then
                PWTB.Text = ""
                PWTB.Visible = True
                PLabel1.Visible = True
                PWTB.Focus()
                Exit Sub
            Else
                PWTB.Visible = False
                PLabel1.Visible = False
            End If
            ' When a central password is set, only that password is accepted and the local one is
            ' not checked.
            If CentralPW <> "" Then
                If PWTB.Text = CentralPW Then
                    Call GoToSetup()
                End If
            ElseIf PWTB.Text = LocalPW Or LocalPW = "" Then
                Call GoToSetup()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' These handlers repeat the ExitBut hover pattern: a hand cursor and a one-pixel border while
    ''' the pointer is over the button.
    ''' </summary>
    Private Sub GoKonfig_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles GoKonfig.MouseHover
        Cursor.Current = Cursors.Hand
        GoKonfig.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub GoKonfig_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles GoKonfig.MouseLeave
        Cursor.Current = Cursors.Default
        GoKonfig.FlatAppearance.BorderSize = 0
    End Sub

    Private Sub GoKonfig_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GoKonfig.MouseMove
        Cursor.Current = Cursors.Hand
        GoKonfig.FlatAppearance.BorderSize = 1
    End Sub

    ''' <summary>
    ''' Prepares the player for the setup dialog. It drops TopMost so Konfig can come to the front,
    ''' ejects the device and stops both timers. It sets T1FirstLoop for the next Timer1 run and
    ''' keeps the current status text in SysStatus.Tag. Clearing UserSchluessel makes MitUserschl
    ''' skip user-key decryption until the key is set again, as Start_up does from
    ''' Konfig.DecKey.Text.
    ''' </summary>
    Private Sub GoToSetup()
        TopMost = False
        Call EjectDev()
        Timer1.Enabled = False
        T1FirstLoop = True
        httpTimer.Enabled = False
        ' DoEvents lets messages already queued run after the timers are off and before the status
        ' text and dialog change.
        Application.DoEvents()
        SysStatus.Tag = SysStatus.Text
        SysStatus.Text = "SETUP OPEN!"
        UserSchluessel = ""
        ' The dialog is shown first and then moved, so its top-left corner lands on the player's
        ' top-left corner.
        Konfig.Show()
        'place the setup at the position of the player
        Konfig.Location = New Point(Location.X, Location.Y)
    End Sub

    ''' <summary>
    ''' Left-button dragging moves the form to the cursor's screen position plus mouseOffset. For
    ''' example, with mouseOffset at (-30,-10) and the cursor at (500,300), the form goes to
    ''' (470,290), which keeps the grabbed point under the cursor.
    ''' </summary>
    Private Sub Ziehen_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Ziehen.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim p As System.Drawing.Point
            p = MousePosition
            p.Offset(mouseOffset.X, mouseOffset.Y)
            Me.Location = p
        End If
    End Sub

    ''' <summary>
    ''' This handler and the form's own MouseMove use the same rule, so dragging the header, the
    ''' drag strip or the bare form all move the window the same way.
    ''' </summary>
    Private Sub RHeader_MouseMove(sender As Object, e As MouseEventArgs) Handles RHeader.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim p As System.Drawing.Point
            p = MousePosition
            p.Offset(mouseOffset.X, mouseOffset.Y)
            Me.Location = p
        End If
    End Sub

    Private Sub form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Dim p As System.Drawing.Point
            p = MousePosition
            p.Offset(mouseOffset.X, mouseOffset.Y)
            Me.Location = p
        End If
    End Sub

    ''' <summary>
    ''' Encrypts text with a key made from a fixed string and returns Base64 of the IV followed by
    ''' the ciphertext. MD5 of the UTF-8 string gives 16 key bytes. RijndaelManaged keeps its
    ''' 128-bit block, CBC mode and PKCS7 padding by default. For example, 5 bytes of text pad to
    ''' 16, and with the 16-byte IV that gives 32 bytes, or 44 Base64 characters. If an error occurs
    ''' before the Base64 step, the input text is returned unchanged.
    ''' </summary>
    Function AESver(ByVal Text As String)
        Try
            Dim AESrijndaelMg As New RijndaelManaged
            ' AESent builds its key from the same string, so text made here decrypts there without
            ' a user key.
            Dim MasterKey = "<MASTER_KEY>"
            ' hash the shared secret to get a key
            Dim md5 = New MD5CryptoServiceProvider()
            Dim AESkey As Byte()
            AESkey = md5.ComputeHash(Encoding.UTF8.GetBytes(MasterKey))
            md5.Clear()
            AESrijndaelMg.Key = AESkey
            ' generate a new key for each message transmission
            AESrijndaelMg.GenerateIV()      'generate IV
            ' A new random IV is made for every call, so encrypting the same text twice gives
            ' different output. The IV is written ahead of the ciphertext, where AESent reads it
            ' back.
            Dim iv As Byte() = AESrijndaelMg.IV
            Dim AESmemoryStream As New System.IO.MemoryStream
            AESmemoryStream.Write(iv, 0, iv.Length)   'Save IV Objects
            Dim AEScryptoStream As New CryptoStream(AESmemoryStream, AESrijndaelMg.CreateEncryptor(), CryptoStreamMode.Write)
            'Encrypt text
            Dim textData As Byte() = Encoding.UTF8.GetBytes(Text)
            AEScryptoStream.Write(textData, 0, textData.Length)
            ' FlushFinalBlock writes the padded last block. Without it, ToArray would miss the
            ' final bytes and decryption would fail.
            AEScryptoStream.FlushFinalBlock()
            ' Return the message
            Dim result As Byte() = AESmemoryStream.ToArray
            Text = (Convert.ToBase64String(result))
            AEScryptoStream.Close()
            AESrijndaelMg.Clear() 'Erase Variables
            Return Text
        Catch ex As Exception
            Return Text
        End Try
    End Function

    ''' <summary>
    ''' Decrypts text made by AESver or with the user key. It tries MitUserschl first, through the
    ''' shared fields xmlText and uSchl, and returns that result if it worked. Otherwise it uses the
    ''' fixed-string key. On failure it sets AESnoGo and returns the input unchanged, so callers
    ''' must check AESnoGo to tell plain from decrypted text.
    ''' </summary>
    Function AESent(ByVal Text As String)     '+++++++++++++++++++ decrypt +++++++++++++++++++++++++
        AESnoGo = False
        uSchl = False
        xmlText = Text
        Call MitUserschl()
        If uSchl = True Then
            Return xmlText    'text with Userschlüssel decrypted
        End If
        Try     'decrypt with AES without Userschlüssel
            Dim AESrDecrypt As New RijndaelManaged  'Instance of the RijndaelManaged Encryption algorithm
            Dim IVLength As Integer = 16
            Dim AESkeyD As Byte()   'Hash from static password
            Dim md5 = New MD5CryptoServiceProvider()  'md5 to hash Master password in order to obtain the key
            Dim MasterKey = "<MASTER_KEY>"
            AESkeyD = md5.ComputeHash(Encoding.UTF8.GetBytes(MasterKey))
            md5.Clear()         'clear
            ' Convert chiffrierten text to byte[]
            Dim DataBuffer As Byte() = Convert.FromBase64String(Text)
            Dim memoryStream As New System.IO.MemoryStream(DataBuffer)  'Initializes a new instance of the MemoryStream 
            ' The first 16 bytes of the decoded data are the IV that AESver stored, and the rest
            ' is ciphertext.
            Dim ivBytes = New Byte(15) {}
            memoryStream.Read(ivBytes, 0, IVLength) 'opload IV(the first IVLength (16) byte) of the memoryStream
            AESrDecrypt.IV = ivBytes
            AESrDecrypt.Key = AESkeyD 'Set the secret key to the newly created
            Dim cryptoStream As New CryptoStream(memoryStream, AESrDecrypt.CreateDecryptor(), CryptoStreamMode.Read)  'new CryptoStream
            ' New Byte(n) creates n+1 elements, which is always enough for the plaintext, because
            ' it is never longer than the ciphertext. For example, 48 decoded bytes give a 33-byte
            ' buffer. A 20-byte plaintext then gives decryptCount 20, and only those bytes are
            ' turned into text.
            Dim resultBuffer As Byte() = New Byte(memoryStream.Length - IVLength) {}
            'Array to securely store the decrypted data
            Dim decryptCount As Integer = cryptoStream.Read(resultBuffer, 0, resultBuffer.Length) ' Activate decrypted and store the length of the original data
            Text = System.Text.Encoding.UTF8.GetString(resultBuffer, 0, decryptCount)
            cryptoStream.Close() ' Close Cryptographischstream
            AESrDecrypt.Clear() ' erasing
            Return Text
        Catch ex As System.Exception
            ' A wrong key usually fails on the padding check and lands here, as does input that is
            ' not valid Base64.
            AESnoGo = True
            Return Text
        End Try
    End Function

    ''' <summary>
    ''' Tries to decrypt xmlText with a key made from the user key. It does nothing when
    ''' UserSchluessel is empty. The key is MD5 of the UTF-8 bytes of a fixed prefix, the user key
    ''' and a fixed suffix. The byte layout is the same as in AESent: a 16-byte IV, then the
    ''' ciphertext.
    ''' </summary>
    Public Sub MitUserschl()
        Try
            If UserSchluessel <> "" Then
                Dim AESrDecrypt As New RijndaelManaged  'Instance of the RijndaelManaged Encryption algorithm
                Dim IVLength As Integer = 16
                Dim AESkeyD As Byte()   'Hash from static password
                Dim md5 = New MD5CryptoServiceProvider()  'md5 to hash Master password in order to obtain the key
                Dim MasterKey = "LTo" + UserSchluessel + "x14"
                AESkeyD = md5.ComputeHash(Encoding.UTF8.GetBytes(MasterKey))
                md5.Clear()         'clear
                ' Convert chiffrierten text to byte[]
                Dim DataBuffer As Byte() = Convert.FromBase64String(xmlText)
                Dim memoryStream As New System.IO.MemoryStream(DataBuffer)  'Initializes a new instance of the MemoryStream 
                Dim ivBytes = New Byte(15) {}
                memoryStream.Read(ivBytes, 0, IVLength) 'Upload IV(the first IVLength (16) byte) of the memoryStream
                AESrDecrypt.IV = ivBytes
                AESrDecrypt.Key = AESkeyD 'Set the secret key to the newly created
                Dim cryptoStream As New CryptoStream(memoryStream, AESrDecrypt.CreateDecryptor(), CryptoStreamMode.Read)  'new CryptoStream
                Dim resultBuffer As Byte() = New Byte(memoryStream.Length - IVLength) {}
                'Array to securely store the decrypted data
                Dim decryptCount As Integer = cryptoStream.Read(resultBuffer, 0, resultBuffer.Length) ' Activate decrypted and store the length of the original data
                ' xmlText is replaced, and uSchl set, only after the full decrypt succeeds. On any
                ' error both keep their values, and AESent falls back to the fixed-string key with
                ' the original text.
                xmlText = System.Text.Encoding.UTF8.GetString(resultBuffer, 0, decryptCount)
                cryptoStream.Close() ' Close Cryptographischstream
                AESrDecrypt.Clear() ' erasing
                uSchl = True
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub NotifyIcon1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Restores a minimized window, for example one that Start_up minimized because of the
        ' InTask setting, and shows it again.
        WindowState = FormWindowState.Normal
        Me.Show()
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ' Version and Build come from Start_up, where Build is formatted like "[10.0123]". The
        ' assembly version is shown in full.
        Dim Meldung1 = "Recording - Player" + vbNewLine + "(c) pelvovo AG Exampletown Germany " + vbNewLine + _
              "Version " + Version + vbNewLine + "Build " + Build + vbNewLine + _
              "Assemblies " + Application.ProductVersion
        MsgBox(Meldung1, , "Info - pelvovo VoiceRecorder")
    End Sub

    Private Sub Period_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Period.Click
        Call FillPeriod()
    End Sub

    ''' <summary>
    ''' Fills the period list. In HTTP view, which slave mode turns on, it sends the requests "SP"
    ''' and "SL" and returns without reading folders. Otherwise it lists the subfolders of StoreRoot
    ''' whose names start with a year and a month. Nothing happens while ArchievEin is set. An empty
    ''' StoreRoot leaves the list empty after clearing.
    ''' </summary>
    Private Sub FillPeriod()
        Try
            If ArchievEin = True Then Exit Sub
            Period.Items.Clear()
            LBschoen.Items.Clear()
            If HttpView = True Then
                Http_Anfrage("SP", HttpPassword)
                Http_Anfrage("SL", "")
                Exit Sub
            End If
            If StoreRoot = "" Then Exit Sub
            Dim AktDir_Info As DirectoryInfo = New DirectoryInfo(StoreRoot)
            Dim SubDir_Info() As DirectoryInfo = AktDir_Info.GetDirectories()
            Dim Jahr As String
            Dim Monat As String
            ' Items are added in the order GetDirectories returns them. No sorting is done here.
            For i As Integer = 0 To SubDir_Info.Count - 1
                ' Mid is 1-based: characters 1 to 4 are the year and 6 to 7 the month, and
                ' character 5 is not checked. So "2016.03" is listed as "2016_03".
                Jahr = Mid(SubDir_Info(i).Name, 1, 4)
                Monat = Mid(SubDir_Info(i).Name, 6, 2)
                ' Years 2012 to 2098 and months 1 to 12 pass. For example, "2011_12" is skipped
                ' because the year must be above 2011.
                If (Val(Jahr) > 2011 And Val(Monat) > 0) AndAlso (Val(Jahr) < 2099 And Val(Monat) < 13) Then
                    Period.Items.Add(Jahr + "_" + Monat)
                End If
            Next
        Catch ex As Exception
            Call Meldung("Error in searching directory " + Err.Number.ToString, True)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the period list by hand: the background, an orange fill for the selected item, the
    ''' item text in the item's fore colour, then the focus rectangle. An index of -1 means there is
    ''' no item, so only the background and focus are drawn.
    ''' </summary>
    Private Sub Period_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles Period.DrawItem
        e.DrawBackground()
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.Orange, e.Bounds)
        End If
        If e.Index >= 0 Then
            Using br As SolidBrush = New SolidBrush(e.ForeColor)
                e.Graphics.DrawString([Period].GetItemText([Period].Items(e.Index)), e.Font, br, e.Bounds)
            End Using
        End If
        e.DrawFocusRectangle()
    End Sub
End Class
