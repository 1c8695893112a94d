' Loads the player's settings from an XML setup file into this configuration dialog and then
' applies the resulting state to the main form Form1. setup_lesen walks the file with a
' forward-only reader. It dispatches first on the element name (General, Recorder, Player,
' Reporting, iQM, MAP) and then on each attribute name, passing each value through Form1.AESent
' before it reaches a control. Some Form1 fields are written during the scan and others are
' derived afterwards from the filled controls, so attribute order in the file matters where two
' attributes write the same flag. After the scan the method builds the user filter, switches the
' recorder and iQM element groups and sets passwords through Form1.AESver, and on success it ends
' with AutoArrange and RestartMode. Errors inside the scan are swallowed so that post-processing
' still runs; errors after it switch off the recorder and iQM groups and still call RestartMode.
Option Explicit On
Imports System.IO.Directory
Imports System.Xml
Imports Microsoft.Win32
Imports System.Runtime.InteropServices

Partial Public Class Konfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the dialog from the setup file and then pushes the derived state onto Form1. Form1's
    ''' controls (EditNote, TANtext, MoreUser, AFilter, UserSperre, SRVtry, RHeader) and the RRliste
    ''' window are touched directly, so they must exist when this runs. Any control whose attribute
    ''' is missing from the file keeps the content it had before the call.
    ''' </summary>
    Public Sub setup_lesen()
        ' Declared as the abstract XmlReader but holds an XmlTextReader; only forward reading and
        ' attribute navigation are used on it.
        Dim lese1 As XmlReader
        ' Scratch string used to clean the backup path before it reaches BUPath.
        Dim zWort As String
        Try
            Form1.Meldung("reading setup", False)
            ' The file name is appended directly to Form1.Pfad with no separator inserted, so Pfad
            ' has to end with one for the path to point into the right folder.
            lese1 = New XmlTextReader(Form1.Pfad & "iPlayer_Setup.xml")
            With lese1
                ' This inner Try covers only the scan. If reading fails midway, the reader is
                ' closed and the code below still runs. It then uses the controls filled so far,
                ' and older values for everything else.
                Try
                    ' Read steps through every node in document order. Only Element nodes are
                    ' examined, so text, comments and end tags pass through unchanged. Elements
                    ' with other names, and unknown attributes inside known elements, are ignored.
                    Do While .Read
                        Select Case .NodeType
                            Case XmlNodeType.Element
                                Select Case .Name
                                    Case "General"
                                        If (.AttributeCount > 0) Then
                                            ' MoveToNextAttribute puts the reader on each
                                            ' attribute in turn and returns False after the last
                                            ' one; the next Read continues from there to the
                                            ' following node. Inside this loop .Name and .Value
                                            ' refer to the current attribute, not to the element.
                                            While .MoveToNextAttribute
                                                Select Case .Name
                                                    Case "InTask"
                                                        ' A flag is on only when the AESent result is
                                                        ' exactly "ON", and any other result, including an
                                                        ' empty one, clears it. The same rule holds for the
                                                        ' checkboxes below, except UseLH.
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            InTask.Checked = True
                                                        Else
                                                            InTask.Checked = False
                                                        End If
                                                    Case "DecKey"
                                                        DecKey.Text = Form1.AESent(.Value)
                                                End Select

                                            End While
                                        End If
                                    ' Recorder holds the recorder address, port, password and
                                    ' reconnect option. RecEnabled, derived here, is applied to
                                    ' Form1 only after the scan.
                                    Case "Recorder"
                                        If (.AttributeCount > 0) Then
                                            While .MoveToNextAttribute    ' read the atributes
                                                Select Case .Name
                                                    Case "deLp"
                                                    ' RECIPadr and RECPort both write RecEnabled, so
                                                    ' the one that comes last in the file wins. For
                                                    ' example, an empty address followed by a filled
                                                    ' port leaves the recorder enabled.
                                                    Case "RECIPadr"
                                                        RECIPadr.Text = Form1.AESent(.Value)
                                                        If RECIPadr.Text = "" Then
                                                            Form1.RecEnabled = False
                                                        Else
                                                            Form1.RecEnabled = True
                                                        End If
                                                    Case "RECPort"
                                                        RECPort.Text = Form1.AESent(.Value)
                                                        If RECPort.Text = "" Then
                                                            Form1.RecEnabled = False
                                                        Else
                                                            Form1.RecEnabled = True
                                                        End If

                                                    Case "AutoRecon"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            AutoRecon.Checked = True
                                                        Else
                                                            AutoRecon.Checked = False
                                                        End If
                                                    Case "RecPassword"
                                                        RecPassword.Text = Form1.AESent(.Value)

                                                End Select

                                            End While
                                        End If
                                    ' Player carries most of the settings. Several cases below
                                    ' also change Form1 immediately rather than waiting for the
                                    ' post-processing after the scan.
                                    Case "Player"
                                        If (.AttributeCount > 0) Then
                                            While .MoveToNextAttribute    ' read the atributes
                                                Select Case .Name
                                                    Case "PlayerName"
                                                        PlayerName.Text = Form1.AESent(.Value)
                                                    Case "PlayerPW"
                                                        PlayerPW.Text = Form1.AESent(.Value)
                                                        ' The player password is also copied into
                                                        ' Form1.LocalPW exactly as it comes out of AESent.
                                                        Form1.LocalPW = PlayerPW.Text
                                                    Case "PlStorePath"
                                                        PlStorePath.Text = Form1.AESent(.Value)
                                                        ' An empty store path becomes a single backslash,
                                                        ' which later goes into Form1.StoreRoot. If the
                                                        ' attribute is absent, the control keeps its
                                                        ' previous text.
                                                        If PlStorePath.Text = "" Then PlStorePath.Text = ("\")
                                                    Case "BUPath"
                                                        zWort = Form1.AESent(.Value)
                                                        ' Spaces are trimmed only at the two ends of the
                                                        ' AESent result, and CR and LF characters are then
                                                        ' removed wherever they appear. For example, a path
                                                        ' followed by CR LF ends up as the bare path.
                                                        zWort = LTrim(RTrim(zWort))
                                                        zWort = Replace(zWort, vbCr, "")
                                                        zWort = Replace(zWort, vbLf, "")
                                                        BUPath.Text = zWort
                                                    Case "myUser"
                                                        ' myUser holds either one user or a comma-separated
                                                        ' list. It is only stored here; the filter controls
                                                        ' are built from it after the scan.
                                                        myUser.Text = Form1.AESent(.Value)
                                                    Case "RecManLog"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            RecManLog.Checked = True
                                                        Else
                                                            RecManLog.Checked = False
                                                        End If
                                                    Case "AlDelete"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            AlDelete.Checked = True
                                                        Else
                                                            AlDelete.Checked = False
                                                        End If
                                                    Case "Alcopy"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            AlCopy.Checked = True
                                                        Else
                                                            AlCopy.Checked = False
                                                        End If
                                                    Case "AllCutOut"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            AllCutOut.Checked = True
                                                        Else
                                                            AllCutOut.Checked = False
                                                        End If
                                                    Case "NormAudio"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            NormAudio.Checked = True
                                                        Else
                                                            NormAudio.Checked = False
                                                        End If
                                                    Case "NoteEdit"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            NoteEdit.Checked = True
                                                            ' NoteEdit also shows or hides Form1.EditNote at
                                                            ' once, so the main form reflects the setting as
                                                            ' soon as the file is read.
                                                            Form1.EditNote.Visible = True
                                                        Else
                                                            NoteEdit.Checked = False
                                                            Form1.EditNote.Visible = False
                                                        End If
                                                    Case "FGmain"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            FGmain.Checked = True
                                                            ' FGmain drives Form1.TopMost directly and keeps the
                                                            ' main window above the others when ON.
                                                            Form1.TopMost = True
                                                        Else
                                                            FGmain.Checked = False
                                                            Form1.TopMost = False
                                                        End If
                                                    Case "RCport"
                                                        RCport.Text = Form1.AESent(.Value)
                                                    Case "RCpopup"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            RCpopup.Checked = True
                                                        Else
                                                            RCpopup.Checked = False
                                                        End If
                                                    Case "RCmini"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            RCmini.Checked = True
                                                        Else
                                                            RCmini.Checked = False
                                                        End If
                                                    Case "AllowBackup"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            AllowBackup.Checked = True
                                                        Else
                                                            AllowBackup.Checked = False
                                                        End If
                                                    Case "AllowDecrCopy"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            AllowDecrCopy.Checked = True
                                                        Else
                                                            AllowDecrCopy.Checked = False
                                                        End If
                                                    Case "AllowInstantPlay"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            AllowInstantPlay.Checked = True
                                                        Else
                                                            AllowInstantPlay.Checked = False
                                                        End If
                                                    Case "AClearCopy"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            AClearCopy.Checked = True
                                                        Else
                                                            AClearCopy.Checked = False
                                                        End If
                                                    Case "StopRecorder"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            StopRecorder.Checked = True
                                                        Else
                                                            StopRecorder.Checked = False
                                                        End If
                                                    Case "DelOR"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            DelOR.Checked = True
                                                        Else
                                                            DelOR.Checked = False
                                                        End If
                                                    Case "UseLH"
                                                        ' UseLH turns the usual rule around: only an exact
                                                        ' "OFF" clears it, and any other value, such as an
                                                        ' empty one, switches it on. Form1.LocalHost then
                                                        ' copies the final checkbox state.
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            UseLH.Checked = True
                                                        Else
                                                            If Form1.AESent(.Value) = "OFF" Then
                                                                UseLH.Checked = False
                                                            Else
                                                                UseLH.Checked = True
                                                            End If

                                                        End If
                                                        If UseLH.Checked Then
                                                            Form1.LocalHost = True
                                                        Else
                                                            Form1.LocalHost = False
                                                        End If

                                                    Case "AStoric"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            AStoric.Checked = True
                                                        Else
                                                            AStoric.Checked = False
                                                        End If
                                                    Case "ARecDetz"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            ARecDetz.Checked = True
                                                        Else
                                                            ARecDetz.Checked = False
                                                        End If
                                                    Case "AMemory"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            AMemory.Checked = True
                                                        Else
                                                            AMemory.Checked = False
                                                        End If
                                                    Case "UserPW"
                                                        UserPW.Text = Form1.AESent(.Value)
                                                    Case "UserPW2"
                                                        UserPW2.Text = Form1.AESent(.Value)
                                                    Case "ShowLast"
                                                        ' Val reads the leading number from the AESent
                                                        ' result and ToString writes it back. So "25" stays
                                                        ' "25", "25x" becomes "25", and text with no leading
                                                        ' digits becomes "0".
                                                        ShowLast.Text = Val(Form1.AESent(.Value)).ToString
                                                    Case "MarkPersonal"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            MarkPersonal.Checked = True
                                                        Else
                                                            MarkPersonal.Checked = False
                                                        End If
                                                    Case "PublicMark"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            PublicMark.Checked = True
                                                        Else
                                                            PublicMark.Checked = False
                                                        End If
                                                    Case "ActivityLOG"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            ActivityLOG.Checked = True
                                                        Else
                                                            ActivityLOG.Checked = False
                                                        End If
                                                    ' Only the checkbox is set here. Server mode itself
                                                    ' is applied after the scan from HttpServer.Checked.
                                                    Case "HttpServer"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            HttpServer.Checked = True
                                                        Else
                                                            HttpServer.Checked = False
                                                        End If
                                                    Case "TANnumber"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            TANnumber.Checked = True
                                                            ' TANnumber sets Form1.TanSupport and shows or hides
                                                            ' Form1.TANtext together with the checkbox.
                                                            Form1.TanSupport = True
                                                            Form1.TANtext.Visible = True
                                                        Else
                                                            TANnumber.Checked = False
                                                            Form1.TanSupport = False
                                                            Form1.TANtext.Visible = False
                                                        End If
                                                    ' As with the recorder, IPserver and PortServer both
                                                    ' write rEnabled, and the later attribute decides.
                                                    ' HttpServer can still force it back to False after
                                                    ' the loop.
                                                    Case "IPserver"
                                                        IPserver.Text = Form1.AESent(.Value)
                                                        If IPserver.Text = "" Then
                                                            Form1.rEnabled = False
                                                        Else
                                                            Form1.rEnabled = True
                                                        End If
                                                    Case "PortServer"
                                                        PortServer.Text = Form1.AESent(.Value)
                                                        If PortServer.Text = "" Then
                                                            Form1.rEnabled = False
                                                        Else
                                                            Form1.rEnabled = True
                                                        End If
                                                    Case "PSpassword"
                                                        ' PSpassword keeps the AESent result. It goes
                                                        ' through Form1.AESver after the scan, and only when
                                                        ' server mode is on.
                                                        PSpassword.Text = Form1.AESent(.Value)
                                                    Case "NoPingFlag"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            NoPingFlag.Checked = True
                                                            ' NoPingFlag is copied into Form1.doNotPing at once.
                                                            Form1.doNotPing = True
                                                        Else
                                                            NoPingFlag.Checked = False
                                                            Form1.doNotPing = False
                                                        End If
                                                End Select
                                            End While
                                        End If
                                    Case "Reporting"
                                        If (.AttributeCount > 0) Then
                                            While .MoveToNextAttribute    ' read the atributes
                                                Select Case .Name
                                                    Case "RepIPadr"  'IP Adresse

                                                    Case "RepUser" ' Username

                                                    Case "RepPW"

                                                    Case "RepPath"

                                                    Case "REPHTTPS"

                                                End Select

                                            End While
                                        End If
                                    ' iQM holds the contact name, the address and port, and two
                                    ' window options. iQMEnabled comes from the port only.
                                    Case "iQM"
                                        If (.AttributeCount > 0) Then
                                            While .MoveToNextAttribute    ' read the atributes
                                                Select Case .Name
                                                    Case "CN"  'contact name
                                                        CN.Text = Form1.AESent(.Value)
                                                    Case "iSSIPadr"
                                                        If .Value = "" Then iSSIPadr.Text = "127.0.0.1" Else iSSIPadr.Text = Form1.AESent(.Value)
                                                    Case "iSSPort"
                                                        iSSPort.Text = Form1.AESent(.Value)
                                                        ' iQMEnabled depends only on the port. If the
                                                        ' iSSPort attribute is missing, the flag keeps
                                                        ' whatever value it had before this call.
                                                        If iSSPort.Text = "" Then
                                                            Form1.iQMEnabled = False
                                                        Else
                                                            Form1.iQMEnabled = True
                                                        End If
                                                    Case "FGiqm"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            FGiqm.Checked = True
                                                            ' FGiqm controls TopMost of the RRliste window, not
                                                            ' of Form1.
                                                            RRliste.TopMost = True
                                                        Else
                                                            FGiqm.Checked = False
                                                            RRliste.TopMost = False
                                                        End If
                                                    Case "iQMdock"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            iQMdock.Checked = True
                                                            ' iQMdock is copied into Form1.Docking together with
                                                            ' the checkbox.
                                                            Form1.Docking = True
                                                        Else
                                                            iQMdock.Checked = False
                                                            Form1.Docking = False
                                                        End If

                                                End Select
                                            End While
                                        End If
                                    ' The MAP values only fill the network-drive fields and the
                                    ' NWDauto checkbox; this element changes nothing on Form1.
                                    Case "MAP" 'MAP
                                        If (.AttributeCount > 0) Then
                                            While .MoveToNextAttribute    ' read the atributes
                                                Select Case .Name
                                                    Case "NWDauto"
                                                        If Form1.AESent(.Value) = "ON" Then
                                                            NWDauto.Checked = True
                                                        Else
                                                            NWDauto.Checked = False
                                                        End If
                                                    Case "NWDrives"
                                                        NWDrives.Text = Form1.AESent(.Value)
                                                    Case "NWDuser"
                                                        NWDuser.Text = Form1.AESent(.Value)
                                                    Case "NWDpass"
                                                        NWDpass.Text = Form1.AESent(.Value)
                                                    Case "NWDpath"
                                                        NWDpath.Text = Form1.AESent(.Value)
                                                End Select
                                            End While
                                        End If
                                End Select
                        End Select
                    Loop
                    ' Close runs on both the normal and the error path of the scan, so the file is
                    ' released before post-processing starts.
                    .Close()
                Catch ex As Exception
                    .Close()
                End Try
            End With

            ' Default filter state: a free-text AFilter that is enabled and visible, with MoreUser
            ' hidden. The branches below override this when myUser names users.
            Form1.AFilter.Enabled = True
            Form1.MoreUser.Visible = False
            Form1.AFilter.Visible = True
            If myUser.Text <> "" Then
                ' A comma means a list. Its entries go into the MoreUser drop-down, which replaces
                ' AFilter, and the first entry is preselected in both. For example, "u1,,u2,"
                ' splits into "u1", "", "u2", "". The empty parts are skipped, Treffer ends at 1,
                ' and the list holds u1 and u2.
                If InStr(myUser.Text, ",") > 0 Then
                    ' Errors while building the list are swallowed so the rest of the setup still
                    ' runs; the filter controls keep whatever state they had reached.
                    Try
                        Dim Wurzel() As String
                        Dim Treffer, i2 As Integer
                        Wurzel = Split(myUser.Text, ",")
                        Treffer = -1
                        ' Non-empty entries are moved forward in place. Treffer is never larger
                        ' than ix, so no entry is overwritten before it is read. Emptiness is
                        ' tested before trimming, so an entry of only spaces is kept and becomes
                        ' an empty string.
                        For ix = 0 To Wurzel.Length - 1
                            If Wurzel(ix) <> "" Then
                                Treffer = Treffer + 1
                                Wurzel(Treffer) = LTrim(RTrim(Wurzel(ix)))
                            End If
                        Next
                        ' A list of only empty entries names no user and changes nothing.
                        If Treffer < 0 Then Exit Try
                        ' Shrinks the array to Treffer + 1 entries and drops the leftovers that
                        ' the compaction left at the end.
                        ReDim Preserve Wurzel(Treffer)
                        Form1.MoreUser.Items.Clear()
                        ' i2 counts from 1, hence the i2 - 1 index into the zero-based array.
                        For i2 = 1 To Wurzel.Count
                            Form1.MoreUser.Items.Add(Wurzel(i2 - 1))
                        Next
                        Form1.MoreUser.Visible = True
                        Form1.AFilter.Visible = False
                        Form1.MoreUser.Text = Wurzel(0)
                        Form1.AFilter.Text = Wurzel(0)
                    Catch ex As Exception
                    End Try
                Else
                    ' A single user fixes the filter: AFilter shows that name and is disabled so
                    ' the user cannot change it.
                    Form1.AFilter.Text = myUser.Text
                    Form1.AFilter.Enabled = False
                End If
            End If

            ' RecEnabled and iQMEnabled are applied only here, after the scan. Their final values,
            ' set by whichever attribute came last, decide which element groups Form1 enables.
            If Form1.RecEnabled Then
                Form1.RecElemente(True)
            Else
                Form1.RecElemente(False)
            End If
            If Form1.iQMEnabled Then
                Form1.iqmElemente(True)
            Else
                Form1.iqmElemente(False)
            End If
            ' StoreRoot takes the store path as read, which is at least "\" whenever the
            ' PlStorePath attribute was present.
            Form1.StoreRoot = PlStorePath.Text
            ' Mid with start 1 and length 30 keeps at most the first 30 characters. A 40-character
            ' player name shows only its first 30, and shorter names show in full.
            Form1.RHeader.Text = Mid(PlayerName.Text, 1, 30)
            ' myRoot is cleared before readPlayerPW is called.
            Form1.myRoot = ""
            Call readPlayerPW()
            ' UserLock ends False on both paths. Only the visibility of UserSperre depends on
            ' whether a user password was read.
            If UserPW.Text <> "" Then
                Form1.UserLock = False
                Form1.UserSperre.Visible = True
            Else
                Form1.UserLock = False
                Form1.UserSperre.Visible = False
            End If


            ' Server mode takes the password from PSpassword as returned by Form1.AESver, not the
            ' plain dialog text. When server mode is off, rEnabled is cleared even if an address
            ' and port were read.
            If HttpServer.Checked Then
                ' In server mode, BeAslave is set and SRVtry is shown, and the HTTP password is
                ' set on the line after.
                Form1.BeAslave = True
                Form1.SRVtry.Visible = True
                Form1.HttpPassword = Form1.AESver(PSpassword.Text)
            Else
                Form1.BeAslave = False
                Form1.rEnabled = False
            End If

            ' RecorderPassword is set from RecPassword through AESver on every successful run,
            ' whether or not the recorder is enabled.
            Form1.RecorderPassword = Form1.AESver(RecPassword.Text)

            ' AutoArrange and RestartMode close the successful path. RestartMode is also called in
            ' the handler below, so it runs after both outcomes.
            AutoArrange()
            RestartMode()
        Catch ex As Exception
            ' Any error outside the scan lands here. The message is shown, the recorder and iQM
            ' element groups are switched off whatever flags were read, and RestartMode still
            ' runs; AutoArrange is skipped on this path.
            Form1.Meldung("Error in rading Setup", False)
            Form1.RecElemente(False)
            Form1.iqmElemente(False)
            RestartMode()
        End Try
    End Sub

End Class
