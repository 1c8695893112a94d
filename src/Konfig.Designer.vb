Partial Class Konfig
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Konfig))
        Me.ExitNoSave = New System.Windows.Forms.Button()
        Me.ExitSave = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.InTask = New System.Windows.Forms.CheckBox()
        Me.myUser = New System.Windows.Forms.TextBox()
        Me.AlDelete = New System.Windows.Forms.CheckBox()
        Me.AlCopy = New System.Windows.Forms.CheckBox()
        Me.PlayerName = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.AllCutOut = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.PlayerPW = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.RECPort = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.RECIPadr = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NormAudio = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.IpPhoneAdr = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.iSSPort = New System.Windows.Forms.TextBox()
        Me.iSSIPadr = New System.Windows.Forms.TextBox()
        Me.CN = New System.Windows.Forms.TextBox()
        Me.FGmain = New System.Windows.Forms.CheckBox()
        Me.FGiqm = New System.Windows.Forms.CheckBox()
        Me.iQMdock = New System.Windows.Forms.CheckBox()
        Me.UseLH = New System.Windows.Forms.CheckBox()
        Me.OwnTCP = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RCport = New System.Windows.Forms.TextBox()
        Me.NoteEdit = New System.Windows.Forms.CheckBox()
        Me.RCmini = New System.Windows.Forms.CheckBox()
        Me.RCpopup = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DecKey = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.UserPW = New System.Windows.Forms.TextBox()
        Me.AllowDecrCopy = New System.Windows.Forms.CheckBox()
        Me.AllowInstantPlay = New System.Windows.Forms.CheckBox()
        Me.AClearCopy = New System.Windows.Forms.CheckBox()
        Me.DelOR = New System.Windows.Forms.CheckBox()
        Me.SetBackup = New System.Windows.Forms.Button()
        Me.BUPath = New System.Windows.Forms.TextBox()
        Me.AllowBackup = New System.Windows.Forms.CheckBox()
        Me.Version = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NWDuser = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NWDpass = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.NWDpath = New System.Windows.Forms.TextBox()
        Me.AStoric = New System.Windows.Forms.CheckBox()
        Me.ARecDetz = New System.Windows.Forms.CheckBox()
        Me.AMemory = New System.Windows.Forms.CheckBox()
        Me.MarkPersonal = New System.Windows.Forms.CheckBox()
        Me.PublicMark = New System.Windows.Forms.CheckBox()
        Me.ActivityLOG = New System.Windows.Forms.CheckBox()
        Me.ShowLast = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.AutoRecon = New System.Windows.Forms.CheckBox()
        Me.SaveStop = New System.Windows.Forms.Button()
        Me.StopRecorder = New System.Windows.Forms.CheckBox()
        Me.DataSource = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.UserPW2 = New System.Windows.Forms.TextBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.NoPingFlag = New System.Windows.Forms.CheckBox()
        Me.ShowPW = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.PSpassword = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.IPserver = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PortServer = New System.Windows.Forms.TextBox()
        Me.HttpServer = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PlStorePath = New System.Windows.Forms.TextBox()
        Me.SetPlayerPath = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TANnumber = New System.Windows.Forms.CheckBox()
        Me.RecManLog = New System.Windows.Forms.CheckBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.ShowRP = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.RecPassword = New System.Windows.Forms.TextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.NWDauto = New System.Windows.Forms.CheckBox()
        Me.NWDstatus = New System.Windows.Forms.Label()
        Me.NWDremove = New System.Windows.Forms.Button()
        Me.NWDConnect = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.NWDrives = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CDRerr = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Setup_Help = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.DataSource.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.SuspendLayout()
        '
        'ExitNoSave
        '
        Me.ExitNoSave.BackColor = System.Drawing.Color.Transparent
        Me.ExitNoSave.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ExitNoSave.ForeColor = System.Drawing.Color.Black
        Me.ExitNoSave.Location = New System.Drawing.Point(243, 322)
        Me.ExitNoSave.Name = "ExitNoSave"
        Me.ExitNoSave.Size = New System.Drawing.Size(80, 27)
        Me.ExitNoSave.TabIndex = 28
        Me.ExitNoSave.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.ExitNoSave, "Exit without saving and return to normal operation")
        Me.ExitNoSave.UseVisualStyleBackColor = False
        '
        'ExitSave
        '
        Me.ExitSave.BackColor = System.Drawing.Color.Transparent
        Me.ExitSave.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ExitSave.ForeColor = System.Drawing.Color.Black
        Me.ExitSave.Location = New System.Drawing.Point(359, 322)
        Me.ExitSave.Name = "ExitSave"
        Me.ExitSave.Size = New System.Drawing.Size(80, 27)
        Me.ExitSave.TabIndex = 26
        Me.ExitSave.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.ExitSave, "Save your setup and return to normal operation")
        Me.ExitSave.UseVisualStyleBackColor = False
        '
        'InTask
        '
        Me.InTask.AutoSize = True
        Me.InTask.BackColor = System.Drawing.Color.Transparent
        Me.InTask.ForeColor = System.Drawing.Color.Black
        Me.InTask.Location = New System.Drawing.Point(531, 75)
        Me.InTask.Name = "InTask"
        Me.InTask.Size = New System.Drawing.Size(96, 17)
        Me.InTask.TabIndex = 244
        Me.InTask.Text = "Start minimized"
        Me.ToolTip1.SetToolTip(Me.InTask, "If checked the recorder start minimized ")
        Me.InTask.UseVisualStyleBackColor = False
        '
        'myUser
        '
        Me.myUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.myUser.Location = New System.Drawing.Point(119, 111)
        Me.myUser.MaxLength = 1024
        Me.myUser.Multiline = True
        Me.myUser.Name = "myUser"
        Me.myUser.Size = New System.Drawing.Size(354, 81)
        Me.myUser.TabIndex = 246
        Me.ToolTip1.SetToolTip(Me.myUser, "Filter to display just recordings from this user, indicate the extension number (" & _
        "example: 1234), blank=filter off, more extension  separated by semicolon (Exampl" & _
        "e: 23,24,25)")
        '
        'AlDelete
        '
        Me.AlDelete.AutoSize = True
        Me.AlDelete.Location = New System.Drawing.Point(15, 62)
        Me.AlDelete.Name = "AlDelete"
        Me.AlDelete.Size = New System.Drawing.Size(121, 17)
        Me.AlDelete.TabIndex = 247
        Me.AlDelete.Text = "Allow delete records"
        Me.ToolTip1.SetToolTip(Me.AlDelete, "User can delete records")
        Me.AlDelete.UseVisualStyleBackColor = True
        '
        'AlCopy
        '
        Me.AlCopy.AutoSize = True
        Me.AlCopy.Location = New System.Drawing.Point(15, 16)
        Me.AlCopy.Name = "AlCopy"
        Me.AlCopy.Size = New System.Drawing.Size(115, 17)
        Me.AlCopy.TabIndex = 248
        Me.AlCopy.Text = "Allow copy records"
        Me.ToolTip1.SetToolTip(Me.AlCopy, "User can copy records")
        Me.AlCopy.UseVisualStyleBackColor = True
        '
        'PlayerName
        '
        Me.PlayerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayerName.Location = New System.Drawing.Point(119, 15)
        Me.PlayerName.MaxLength = 30
        Me.PlayerName.Name = "PlayerName"
        Me.PlayerName.Size = New System.Drawing.Size(167, 20)
        Me.PlayerName.TabIndex = 270
        Me.ToolTip1.SetToolTip(Me.PlayerName, "Name of the player (will be written in the record manipulation log), max. 30 Digit" & _
        "")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(15, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(68, 13)
        Me.Label16.TabIndex = 271
        Me.Label16.Text = "Player name "
        Me.ToolTip1.SetToolTip(Me.Label16, "Name of the player (will be written in the record manipulation log)")
        '
        'AllCutOut
        '
        Me.AllCutOut.AutoSize = True
        Me.AllCutOut.Location = New System.Drawing.Point(15, 39)
        Me.AllCutOut.Name = "AllCutOut"
        Me.AllCutOut.Size = New System.Drawing.Size(160, 17)
        Me.AllCutOut.TabIndex = 272
        Me.AllCutOut.Text = "Allow move (cut out) records"
        Me.ToolTip1.SetToolTip(Me.AllCutOut, "User can cut out records")
        Me.AllCutOut.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(15, 114)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(94, 13)
        Me.Label20.TabIndex = 273
        Me.Label20.Text = "See just number(s)"
        Me.ToolTip1.SetToolTip(Me.Label20, "Filter to display just recordings from this user, indicate the extension number (" & _
        "example: 1234), blank=filter off")
        '
        'PlayerPW
        '
        Me.PlayerPW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayerPW.Location = New System.Drawing.Point(119, 41)
        Me.PlayerPW.MaxLength = 40
        Me.PlayerPW.Name = "PlayerPW"
        Me.PlayerPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PlayerPW.Size = New System.Drawing.Size(167, 20)
        Me.PlayerPW.TabIndex = 284
        Me.ToolTip1.SetToolTip(Me.PlayerPW, "Password to access the Player setup (disabled if there is a central Recorder PW!)" & _
        "")
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(15, 44)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(98, 13)
        Me.Label18.TabIndex = 283
        Me.Label18.Text = "Setup Password"
        Me.ToolTip1.SetToolTip(Me.Label18, "Password to access the Player setup (is the same than the one in the Recorder se" & _
        "tup!)")
        '
        'RECPort
        '
        Me.RECPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RECPort.Location = New System.Drawing.Point(114, 41)
        Me.RECPort.Name = "RECPort"
        Me.RECPort.Size = New System.Drawing.Size(53, 20)
        Me.RECPort.TabIndex = 292
        Me.RECPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.RECPort, "Port of the recorder for monitor/remote control")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(10, 44)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 13)
        Me.Label9.TabIndex = 291
        Me.Label9.Text = "Recorder Port"
        Me.ToolTip1.SetToolTip(Me.Label9, "Port of the recorder, just to monitor the status, leave blank if not necessary")
        '
        'RECIPadr
        '
        Me.RECIPadr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RECIPadr.Location = New System.Drawing.Point(114, 15)
        Me.RECIPadr.Name = "RECIPadr"
        Me.RECIPadr.Size = New System.Drawing.Size(94, 20)
        Me.RECIPadr.TabIndex = 290
        Me.RECIPadr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.RECIPadr, "TCP/IP address of the recorder, to monitor the status and/or remote control. Do n" & _
        "ot confuse with first party Remote Control")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(10, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 13)
        Me.Label8.TabIndex = 289
        Me.Label8.Text = "Recorder Address"
        Me.ToolTip1.SetToolTip(Me.Label8, "TCP/IP address of the recorder, just to monitor the status, leave blank if not ne" & _
        "cessary")
        '
        'NormAudio
        '
        Me.NormAudio.AutoSize = True
        Me.NormAudio.BackColor = System.Drawing.Color.Transparent
        Me.NormAudio.Checked = True
        Me.NormAudio.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NormAudio.ForeColor = System.Drawing.Color.Black
        Me.NormAudio.Location = New System.Drawing.Point(15, 131)
        Me.NormAudio.Name = "NormAudio"
        Me.NormAudio.Size = New System.Drawing.Size(246, 17)
        Me.NormAudio.TabIndex = 293
        Me.NormAudio.Text = "Use also as Audio player (allows free browsing)"
        Me.ToolTip1.SetToolTip(Me.NormAudio, "Use Player as normal Audioplayer")
        Me.NormAudio.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(13, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(103, 13)
        Me.Label13.TabIndex = 167
        Me.Label13.Text = "IP-Adr. of the Phone"
        Me.ToolTip1.SetToolTip(Me.Label13, "If Hotdesking is off do not enter any data (data in this field will switch on the" & _
        " feature)")
        Me.Label13.Visible = False
        '
        'IpPhoneAdr
        '
        Me.IpPhoneAdr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IpPhoneAdr.Location = New System.Drawing.Point(126, 39)
        Me.IpPhoneAdr.Name = "IpPhoneAdr"
        Me.IpPhoneAdr.Size = New System.Drawing.Size(136, 20)
        Me.IpPhoneAdr.TabIndex = 166
        Me.ToolTip1.SetToolTip(Me.IpPhoneAdr, "Common Name of this Agent in the PBX (Long Name)")
        Me.IpPhoneAdr.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(13, 18)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(79, 13)
        Me.Label23.TabIndex = 27
        Me.Label23.Text = "Common Name"
        Me.ToolTip1.SetToolTip(Me.Label23, "comon name (cn) of your phone (Long Name in PBX). If IP address for hotdesking is" & _
        " in use you can leave it blank")
        '
        'iSSPort
        '
        Me.iSSPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iSSPort.Location = New System.Drawing.Point(126, 91)
        Me.iSSPort.Name = "iSSPort"
        Me.iSSPort.Size = New System.Drawing.Size(53, 20)
        Me.iSSPort.TabIndex = 44
        Me.iSSPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.iSSPort, "Port of the iQM server (leave blank to switch off feature)")
        '
        'iSSIPadr
        '
        Me.iSSIPadr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iSSIPadr.Location = New System.Drawing.Point(126, 65)
        Me.iSSIPadr.Name = "iSSIPadr"
        Me.iSSIPadr.Size = New System.Drawing.Size(94, 20)
        Me.iSSIPadr.TabIndex = 42
        Me.iSSIPadr.Text = "127.0.0.1"
        Me.iSSIPadr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.iSSIPadr, "Ip Adress of the iQM server")
        '
        'CN
        '
        Me.CN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CN.Location = New System.Drawing.Point(126, 15)
        Me.CN.Name = "CN"
        Me.CN.Size = New System.Drawing.Size(136, 20)
        Me.CN.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.CN, "Common Name of this Agent in the PBX (Long Name)")
        '
        'FGmain
        '
        Me.FGmain.AutoSize = True
        Me.FGmain.BackColor = System.Drawing.Color.Transparent
        Me.FGmain.ForeColor = System.Drawing.Color.Black
        Me.FGmain.Location = New System.Drawing.Point(531, 49)
        Me.FGmain.Name = "FGmain"
        Me.FGmain.Size = New System.Drawing.Size(124, 17)
        Me.FGmain.TabIndex = 285
        Me.FGmain.TabStop = False
        Me.FGmain.Text = "Always in foreground"
        Me.ToolTip1.SetToolTip(Me.FGmain, "Player window is forced to foreground")
        Me.FGmain.UseVisualStyleBackColor = False
        '
        'FGiqm
        '
        Me.FGiqm.AutoSize = True
        Me.FGiqm.BackColor = System.Drawing.Color.Transparent
        Me.FGiqm.ForeColor = System.Drawing.Color.Black
        Me.FGiqm.Location = New System.Drawing.Point(16, 140)
        Me.FGiqm.Name = "FGiqm"
        Me.FGiqm.Size = New System.Drawing.Size(171, 17)
        Me.FGiqm.TabIndex = 286
        Me.FGiqm.Text = "Recall list always in foreground"
        Me.ToolTip1.SetToolTip(Me.FGiqm, "Recall window is forced to foreground")
        Me.FGiqm.UseVisualStyleBackColor = False
        '
        'iQMdock
        '
        Me.iQMdock.AutoSize = True
        Me.iQMdock.BackColor = System.Drawing.Color.Transparent
        Me.iQMdock.ForeColor = System.Drawing.Color.Black
        Me.iQMdock.Location = New System.Drawing.Point(16, 117)
        Me.iQMdock.Name = "iQMdock"
        Me.iQMdock.Size = New System.Drawing.Size(99, 17)
        Me.iQMdock.TabIndex = 287
        Me.iQMdock.Text = "Dock on Player"
        Me.ToolTip1.SetToolTip(Me.iQMdock, "Recall Windows followes Player Window")
        Me.iQMdock.UseVisualStyleBackColor = False
        '
        'UseLH
        '
        Me.UseLH.AutoSize = True
        Me.UseLH.BackColor = System.Drawing.Color.Transparent
        Me.UseLH.Checked = True
        Me.UseLH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UseLH.ForeColor = System.Drawing.Color.Black
        Me.UseLH.Location = New System.Drawing.Point(16, 44)
        Me.UseLH.Name = "UseLH"
        Me.UseLH.Size = New System.Drawing.Size(96, 17)
        Me.UseLH.TabIndex = 290
        Me.UseLH.Text = "Use LocalHost"
        Me.ToolTip1.SetToolTip(Me.UseLH, "If checked just 127.0.0.1 requests are enabled (required for remote control from " & _
        "the reporting tool), otherwise just from the own IP address.")
        Me.UseLH.UseVisualStyleBackColor = False
        Me.UseLH.Visible = False
        '
        'OwnTCP
        '
        Me.OwnTCP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.OwnTCP.Location = New System.Drawing.Point(114, 122)
        Me.OwnTCP.Name = "OwnTCP"
        Me.OwnTCP.Size = New System.Drawing.Size(91, 20)
        Me.OwnTCP.TabIndex = 295
        Me.OwnTCP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.OwnTCP, "IP Adress of this PC (to point on with the RC)")
        Me.OwnTCP.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 125)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 17)
        Me.Label4.TabIndex = 294
        Me.Label4.Text = "Own IP address"
        Me.ToolTip1.SetToolTip(Me.Label4, "IP Adress of this PC (to point on with the RC)")
        Me.Label4.UseCompatibleTextRendering = True
        Me.Label4.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(166, 13)
        Me.Label2.TabIndex = 291
        Me.Label2.Text = "Port for Reporting Remote Control"
        Me.ToolTip1.SetToolTip(Me.Label2, "Port for remote control (the same than in the reporting setup), leave blank if di" & _
        "seabled")
        '
        'RCport
        '
        Me.RCport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RCport.Location = New System.Drawing.Point(211, 14)
        Me.RCport.Name = "RCport"
        Me.RCport.Size = New System.Drawing.Size(53, 20)
        Me.RCport.TabIndex = 292
        Me.RCport.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.RCport, "Port for remote control (form external application, not from the recorder), leav" & _
        "e blank if not necessary")
        '
        'NoteEdit
        '
        Me.NoteEdit.AutoSize = True
        Me.NoteEdit.Checked = True
        Me.NoteEdit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NoteEdit.Location = New System.Drawing.Point(15, 154)
        Me.NoteEdit.Name = "NoteEdit"
        Me.NoteEdit.Size = New System.Drawing.Size(133, 17)
        Me.NoteEdit.TabIndex = 294
        Me.NoteEdit.Text = "Allow edit record notes"
        Me.ToolTip1.SetToolTip(Me.NoteEdit, "User can write and modify notes")
        Me.NoteEdit.UseVisualStyleBackColor = True
        '
        'RCmini
        '
        Me.RCmini.AutoSize = True
        Me.RCmini.BackColor = System.Drawing.Color.Transparent
        Me.RCmini.Checked = True
        Me.RCmini.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RCmini.ForeColor = System.Drawing.Color.Black
        Me.RCmini.Location = New System.Drawing.Point(16, 90)
        Me.RCmini.Name = "RCmini"
        Me.RCmini.Size = New System.Drawing.Size(123, 17)
        Me.RCmini.TabIndex = 289
        Me.RCmini.Text = "Minimized if Stopped"
        Me.ToolTip1.SetToolTip(Me.RCmini, "Valid for 1rst and 3rd party RC")
        Me.RCmini.UseVisualStyleBackColor = False
        '
        'RCpopup
        '
        Me.RCpopup.AutoSize = True
        Me.RCpopup.BackColor = System.Drawing.Color.Transparent
        Me.RCpopup.Checked = True
        Me.RCpopup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RCpopup.ForeColor = System.Drawing.Color.Black
        Me.RCpopup.Location = New System.Drawing.Point(16, 67)
        Me.RCpopup.Name = "RCpopup"
        Me.RCpopup.Size = New System.Drawing.Size(153, 17)
        Me.RCpopup.TabIndex = 288
        Me.RCpopup.Text = "Pop up on play if minimized"
        Me.ToolTip1.SetToolTip(Me.RCpopup, "Valid for 1rst and 3rd party RC")
        Me.RCpopup.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(15, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 287
        Me.Label3.Text = "Decrypt Key"
        Me.ToolTip1.SetToolTip(Me.Label3, "Key to decrypt, must be the same as the one in the recorder (Player try always a" & _
        "lso the default system key)")
        '
        'DecKey
        '
        Me.DecKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecKey.Location = New System.Drawing.Point(119, 67)
        Me.DecKey.MaxLength = 40
        Me.DecKey.Name = "DecKey"
        Me.DecKey.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.DecKey.Size = New System.Drawing.Size(167, 20)
        Me.DecKey.TabIndex = 286
        Me.ToolTip1.SetToolTip(Me.DecKey, "Key to decrypt, must be the same as the one in the recorder (Player try always al" & _
        "so the default system key)")
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(15, 201)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 13)
        Me.Label5.TabIndex = 288
        Me.Label5.Text = "Player Password 1"
        Me.ToolTip1.SetToolTip(Me.Label5, "User Password 1 to look/unlook Player")
        '
        'UserPW
        '
        Me.UserPW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserPW.Location = New System.Drawing.Point(119, 198)
        Me.UserPW.MaxLength = 40
        Me.UserPW.Name = "UserPW"
        Me.UserPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.UserPW.Size = New System.Drawing.Size(167, 20)
        Me.UserPW.TabIndex = 289
        Me.ToolTip1.SetToolTip(Me.UserPW, "User Password 1 to look/unlook Player")
        '
        'AllowDecrCopy
        '
        Me.AllowDecrCopy.AutoSize = True
        Me.AllowDecrCopy.Location = New System.Drawing.Point(14, 177)
        Me.AllowDecrCopy.Name = "AllowDecrCopy"
        Me.AllowDecrCopy.Size = New System.Drawing.Size(161, 17)
        Me.AllowDecrCopy.TabIndex = 296
        Me.AllowDecrCopy.Text = "Allow export of encoded files"
        Me.ToolTip1.SetToolTip(Me.AllowDecrCopy, "User can make an unencrypted copy of a encoded file")
        Me.AllowDecrCopy.UseVisualStyleBackColor = True
        '
        'AllowInstantPlay
        '
        Me.AllowInstantPlay.AutoSize = True
        Me.AllowInstantPlay.Location = New System.Drawing.Point(14, 200)
        Me.AllowInstantPlay.Name = "AllowInstantPlay"
        Me.AllowInstantPlay.Size = New System.Drawing.Size(109, 17)
        Me.AllowInstantPlay.TabIndex = 297
        Me.AllowInstantPlay.Text = "Allow Instant Play"
        Me.ToolTip1.SetToolTip(Me.AllowInstantPlay, "User can switch to instant play mode (last records on top)")
        Me.AllowInstantPlay.UseVisualStyleBackColor = True
        '
        'AClearCopy
        '
        Me.AClearCopy.AutoSize = True
        Me.AClearCopy.Location = New System.Drawing.Point(14, 223)
        Me.AClearCopy.Name = "AClearCopy"
        Me.AClearCopy.Size = New System.Drawing.Size(111, 17)
        Me.AClearCopy.TabIndex = 298
        Me.AClearCopy.Text = "Allow transcription"
        Me.ToolTip1.SetToolTip(Me.AClearCopy, "User can activate the automatic start/stop feature for transcription")
        Me.AClearCopy.UseVisualStyleBackColor = True
        '
        'DelOR
        '
        Me.DelOR.AutoSize = True
        Me.DelOR.Location = New System.Drawing.Point(15, 85)
        Me.DelOR.Name = "DelOR"
        Me.DelOR.Size = New System.Drawing.Size(218, 17)
        Me.DelOR.TabIndex = 299
        Me.DelOR.Text = "Allow delete without recorder connection"
        Me.ToolTip1.SetToolTip(Me.DelOR, "User can delete records even without connection to the recoder (Warning - Reporti" & _
        "ng is not sincronized) ")
        Me.DelOR.UseVisualStyleBackColor = True
        '
        'SetBackup
        '
        Me.SetBackup.Location = New System.Drawing.Point(16, 42)
        Me.SetBackup.Name = "SetBackup"
        Me.SetBackup.Size = New System.Drawing.Size(83, 22)
        Me.SetBackup.TabIndex = 288
        Me.SetBackup.Text = "Set directory"
        Me.ToolTip1.SetToolTip(Me.SetBackup, "Set path to the backup directory ")
        Me.SetBackup.UseVisualStyleBackColor = True
        '
        'BUPath
        '
        Me.BUPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUPath.Location = New System.Drawing.Point(118, 44)
        Me.BUPath.MaxLength = 999
        Me.BUPath.Multiline = True
        Me.BUPath.Name = "BUPath"
        Me.BUPath.Size = New System.Drawing.Size(293, 85)
        Me.BUPath.TabIndex = 289
        Me.ToolTip1.SetToolTip(Me.BUPath, "Indicate the route path where the records are stored")
        '
        'AllowBackup
        '
        Me.AllowBackup.AutoSize = True
        Me.AllowBackup.Location = New System.Drawing.Point(16, 16)
        Me.AllowBackup.Name = "AllowBackup"
        Me.AllowBackup.Size = New System.Drawing.Size(160, 17)
        Me.AllowBackup.TabIndex = 296
        Me.AllowBackup.Text = "Allow access to backup files"
        Me.ToolTip1.SetToolTip(Me.AllowBackup, "User can play files stored in the backup directory")
        Me.AllowBackup.UseVisualStyleBackColor = True
        '
        'Version
        '
        Me.Version.AutoSize = True
        Me.Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Version.Location = New System.Drawing.Point(61, 328)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(10, 13)
        Me.Version.TabIndex = 296
        Me.Version.Text = "-"
        Me.ToolTip1.SetToolTip(Me.Version, "Version")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(10, 167)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 13)
        Me.Label11.TabIndex = 297
        Me.Label11.Text = "User"
        Me.ToolTip1.SetToolTip(Me.Label11, "enter user credential name")
        '
        'NWDuser
        '
        Me.NWDuser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NWDuser.Location = New System.Drawing.Point(106, 164)
        Me.NWDuser.Name = "NWDuser"
        Me.NWDuser.Size = New System.Drawing.Size(136, 20)
        Me.NWDuser.TabIndex = 296
        Me.ToolTip1.SetToolTip(Me.NWDuser, "Common Name of this Agent in the PBX (Long Name)")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(10, 193)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 13)
        Me.Label12.TabIndex = 298
        Me.Label12.Text = "Password"
        Me.ToolTip1.SetToolTip(Me.Label12, "enter credential Password")
        '
        'NWDpass
        '
        Me.NWDpass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NWDpass.Location = New System.Drawing.Point(106, 190)
        Me.NWDpass.Name = "NWDpass"
        Me.NWDpass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.NWDpass.Size = New System.Drawing.Size(136, 20)
        Me.NWDpass.TabIndex = 299
        Me.ToolTip1.SetToolTip(Me.NWDpass, "Common Name of this Agent in the PBX (Long Name)")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(10, 219)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 13)
        Me.Label14.TabIndex = 300
        Me.Label14.Text = "Path"
        Me.ToolTip1.SetToolTip(Me.Label14, "enter credential Password")
        '
        'NWDpath
        '
        Me.NWDpath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NWDpath.Location = New System.Drawing.Point(106, 216)
        Me.NWDpath.Name = "NWDpath"
        Me.NWDpath.Size = New System.Drawing.Size(365, 20)
        Me.NWDpath.TabIndex = 301
        Me.ToolTip1.SetToolTip(Me.NWDpath, "Common Name of this Agent in the PBX (Long Name)")
        '
        'AStoric
        '
        Me.AStoric.AutoSize = True
        Me.AStoric.Checked = True
        Me.AStoric.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AStoric.Location = New System.Drawing.Point(276, 62)
        Me.AStoric.Name = "AStoric"
        Me.AStoric.Size = New System.Drawing.Size(139, 17)
        Me.AStoric.TabIndex = 300
        Me.AStoric.Text = "Show historic timestamp"
        Me.ToolTip1.SetToolTip(Me.AStoric, "User has the button to activate the hisstoric timestamp")
        Me.AStoric.UseVisualStyleBackColor = True
        '
        'ARecDetz
        '
        Me.ARecDetz.AutoSize = True
        Me.ARecDetz.Checked = True
        Me.ARecDetz.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ARecDetz.Location = New System.Drawing.Point(276, 16)
        Me.ARecDetz.Name = "ARecDetz"
        Me.ARecDetz.Size = New System.Drawing.Size(119, 17)
        Me.ARecDetz.TabIndex = 301
        Me.ARecDetz.Text = "Show record details"
        Me.ToolTip1.SetToolTip(Me.ARecDetz, "User has the button to see the record details")
        Me.ARecDetz.UseVisualStyleBackColor = True
        '
        'AMemory
        '
        Me.AMemory.AutoSize = True
        Me.AMemory.Checked = True
        Me.AMemory.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AMemory.Location = New System.Drawing.Point(276, 39)
        Me.AMemory.Name = "AMemory"
        Me.AMemory.Size = New System.Drawing.Size(92, 17)
        Me.AMemory.TabIndex = 302
        Me.AMemory.Text = "Show memory"
        Me.ToolTip1.SetToolTip(Me.AMemory, "Allowe memory feature")
        Me.AMemory.UseVisualStyleBackColor = True
        '
        'MarkPersonal
        '
        Me.MarkPersonal.AutoSize = True
        Me.MarkPersonal.Checked = True
        Me.MarkPersonal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MarkPersonal.Location = New System.Drawing.Point(276, 108)
        Me.MarkPersonal.Name = "MarkPersonal"
        Me.MarkPersonal.Size = New System.Drawing.Size(158, 17)
        Me.MarkPersonal.TabIndex = 304
        Me.MarkPersonal.Text = "Allow mark personal records"
        Me.ToolTip1.SetToolTip(Me.MarkPersonal, "Allows store and retrieve records just on this player")
        Me.MarkPersonal.UseVisualStyleBackColor = True
        '
        'PublicMark
        '
        Me.PublicMark.AutoSize = True
        Me.PublicMark.Checked = True
        Me.PublicMark.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PublicMark.Location = New System.Drawing.Point(276, 131)
        Me.PublicMark.Name = "PublicMark"
        Me.PublicMark.Size = New System.Drawing.Size(149, 17)
        Me.PublicMark.TabIndex = 305
        Me.PublicMark.Text = "Allow public mark records "
        Me.ToolTip1.SetToolTip(Me.PublicMark, "Allows store and retrieve records in a general list shown on each player")
        Me.PublicMark.UseVisualStyleBackColor = True
        '
        'ActivityLOG
        '
        Me.ActivityLOG.AutoSize = True
        Me.ActivityLOG.Location = New System.Drawing.Point(276, 154)
        Me.ActivityLOG.Name = "ActivityLOG"
        Me.ActivityLOG.Size = New System.Drawing.Size(150, 17)
        Me.ActivityLOG.TabIndex = 306
        Me.ActivityLOG.Text = "Store activity in central log"
        Me.ToolTip1.SetToolTip(Me.ActivityLOG, "Each listening on this player is stored in a central activity log directory")
        Me.ActivityLOG.UseVisualStyleBackColor = True
        '
        'ShowLast
        '
        Me.ShowLast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowLast.Location = New System.Drawing.Point(326, 82)
        Me.ShowLast.MaxLength = 2
        Me.ShowLast.Name = "ShowLast"
        Me.ShowLast.Size = New System.Drawing.Size(32, 20)
        Me.ShowLast.TabIndex = 307
        Me.ShowLast.Text = "20"
        Me.ShowLast.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.ShowLast, "Allows display the last xx tracks played (0=feature diseabled)")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(273, 86)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(54, 13)
        Me.Label15.TabIndex = 308
        Me.Label15.Text = "Store last "
        Me.ToolTip1.SetToolTip(Me.Label15, "Allows display the last xx tracks played (0=feature diseabled)")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(360, 86)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(70, 13)
        Me.Label17.TabIndex = 309
        Me.Label17.Text = "tracks played"
        Me.ToolTip1.SetToolTip(Me.Label17, "Allows display the last xx tracks played (0=feature diseabled)")
        '
        'AutoRecon
        '
        Me.AutoRecon.AutoSize = True
        Me.AutoRecon.Location = New System.Drawing.Point(114, 74)
        Me.AutoRecon.Name = "AutoRecon"
        Me.AutoRecon.Size = New System.Drawing.Size(171, 17)
        Me.AutoRecon.TabIndex = 303
        Me.AutoRecon.Text = "on fail try automatic reconnect "
        Me.ToolTip1.SetToolTip(Me.AutoRecon, "automatic recover after link fail")
        Me.AutoRecon.UseVisualStyleBackColor = True
        '
        'SaveStop
        '
        Me.SaveStop.BackColor = System.Drawing.Color.Transparent
        Me.SaveStop.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SaveStop.ForeColor = System.Drawing.Color.Black
        Me.SaveStop.Location = New System.Drawing.Point(531, 282)
        Me.SaveStop.Name = "SaveStop"
        Me.SaveStop.Size = New System.Drawing.Size(80, 27)
        Me.SaveStop.TabIndex = 298
        Me.SaveStop.Text = "Save + Stop!"
        Me.ToolTip1.SetToolTip(Me.SaveStop, "Save your setup and stop application!")
        Me.SaveStop.UseVisualStyleBackColor = False
        '
        'StopRecorder
        '
        Me.StopRecorder.AutoSize = True
        Me.StopRecorder.Location = New System.Drawing.Point(276, 177)
        Me.StopRecorder.Name = "StopRecorder"
        Me.StopRecorder.Size = New System.Drawing.Size(95, 17)
        Me.StopRecorder.TabIndex = 310
        Me.StopRecorder.Text = "Stop Recorder"
        Me.ToolTip1.SetToolTip(Me.StopRecorder, "Allows stopping the voice recorder")
        Me.StopRecorder.UseVisualStyleBackColor = True
        '
        'DataSource
        '
        Me.DataSource.Controls.Add(Me.TabPage1)
        Me.DataSource.Controls.Add(Me.TabPage8)
        Me.DataSource.Controls.Add(Me.TabPage3)
        Me.DataSource.Controls.Add(Me.TabPage2)
        Me.DataSource.Controls.Add(Me.TabPage4)
        Me.DataSource.Controls.Add(Me.TabPage5)
        Me.DataSource.Controls.Add(Me.TabPage6)
        Me.DataSource.Controls.Add(Me.TabPage7)
        Me.DataSource.Location = New System.Drawing.Point(12, 12)
        Me.DataSource.Name = "DataSource"
        Me.DataSource.SelectedIndex = 0
        Me.DataSource.Size = New System.Drawing.Size(513, 298)
        Me.DataSource.TabIndex = 297
        Me.ToolTip1.SetToolTip(Me.DataSource, "Setup")
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.UserPW2)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.UserPW)
        Me.TabPage1.Controls.Add(Me.PlayerPW)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.DecKey)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.myUser)
        Me.TabPage1.Controls.Add(Me.PlayerName)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(505, 272)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.ToolTip1.SetToolTip(Me.TabPage1, "General Parameter")
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(15, 227)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(98, 13)
        Me.Label27.TabIndex = 290
        Me.Label27.Text = "Player Password 2"
        Me.ToolTip1.SetToolTip(Me.Label27, "User Password 2 to look/unlook Player")
        '
        'UserPW2
        '
        Me.UserPW2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserPW2.Location = New System.Drawing.Point(119, 224)
        Me.UserPW2.MaxLength = 40
        Me.UserPW2.Name = "UserPW2"
        Me.UserPW2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.UserPW2.Size = New System.Drawing.Size(167, 20)
        Me.UserPW2.TabIndex = 291
        Me.ToolTip1.SetToolTip(Me.UserPW2, "User Password 2 to look/unlook Player")
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.Transparent
        Me.TabPage8.Controls.Add(Me.NoPingFlag)
        Me.TabPage8.Controls.Add(Me.ShowPW)
        Me.TabPage8.Controls.Add(Me.Label28)
        Me.TabPage8.Controls.Add(Me.PSpassword)
        Me.TabPage8.Controls.Add(Me.Label21)
        Me.TabPage8.Controls.Add(Me.IPserver)
        Me.TabPage8.Controls.Add(Me.Label19)
        Me.TabPage8.Controls.Add(Me.PortServer)
        Me.TabPage8.Controls.Add(Me.HttpServer)
        Me.TabPage8.Controls.Add(Me.Label6)
        Me.TabPage8.Controls.Add(Me.PlStorePath)
        Me.TabPage8.Controls.Add(Me.SetPlayerPath)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(505, 272)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Source"
        Me.ToolTip1.SetToolTip(Me.TabPage8, "Select Data (File) Source")
        '
        'NoPingFlag
        '
        Me.NoPingFlag.AutoSize = True
        Me.NoPingFlag.Location = New System.Drawing.Point(307, 219)
        Me.NoPingFlag.Name = "NoPingFlag"
        Me.NoPingFlag.Size = New System.Drawing.Size(139, 17)
        Me.NoPingFlag.TabIndex = 308
        Me.NoPingFlag.Text = "no ping to Player-Server"
        Me.ToolTip1.SetToolTip(Me.NoPingFlag, "If checked no ping to http Serve for alive check (not recommended, required for s" & _
        "ome firewalls)")
        Me.NoPingFlag.UseVisualStyleBackColor = True
        '
        'ShowPW
        '
        Me.ShowPW.AutoSize = True
        Me.ShowPW.Location = New System.Drawing.Point(372, 196)
        Me.ShowPW.Name = "ShowPW"
        Me.ShowPW.Size = New System.Drawing.Size(53, 17)
        Me.ShowPW.TabIndex = 307
        Me.ShowPW.Text = "Show"
        Me.ToolTip1.SetToolTip(Me.ShowPW, "Shows Password in clear letters")
        Me.ShowPW.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(307, 173)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(53, 13)
        Me.Label28.TabIndex = 306
        Me.Label28.Text = "Password"
        Me.ToolTip1.SetToolTip(Me.Label28, "Password of the http Player Server")
        '
        'PSpassword
        '
        Me.PSpassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PSpassword.Location = New System.Drawing.Point(372, 170)
        Me.PSpassword.MaxLength = 40
        Me.PSpassword.Name = "PSpassword"
        Me.PSpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PSpassword.Size = New System.Drawing.Size(127, 20)
        Me.PSpassword.TabIndex = 305
        Me.ToolTip1.SetToolTip(Me.PSpassword, "Password of the http Player Server")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(304, 114)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(58, 13)
        Me.Label21.TabIndex = 304
        Me.Label21.Text = "IP Address"
        Me.ToolTip1.SetToolTip(Me.Label21, "IP Address of the Player server")
        '
        'IPserver
        '
        Me.IPserver.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPserver.Location = New System.Drawing.Point(372, 111)
        Me.IPserver.Name = "IPserver"
        Me.IPserver.Size = New System.Drawing.Size(94, 20)
        Me.IPserver.TabIndex = 303
        Me.IPserver.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.IPserver, "IP address RecordServer")
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(307, 140)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(26, 13)
        Me.Label19.TabIndex = 301
        Me.Label19.Text = "Port"
        Me.ToolTip1.SetToolTip(Me.Label19, "Port of the http Player Server")
        '
        'PortServer
        '
        Me.PortServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PortServer.Location = New System.Drawing.Point(372, 137)
        Me.PortServer.Name = "PortServer"
        Me.PortServer.Size = New System.Drawing.Size(94, 20)
        Me.PortServer.TabIndex = 302
        Me.PortServer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.PortServer, "Port RecordServer")
        '
        'HttpServer
        '
        Me.HttpServer.AutoSize = True
        Me.HttpServer.Location = New System.Drawing.Point(307, 88)
        Me.HttpServer.Name = "HttpServer"
        Me.HttpServer.Size = New System.Drawing.Size(161, 17)
        Me.HttpServer.TabIndex = 300
        Me.HttpServer.Text = "Work with http Player-Server"
        Me.HttpServer.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(48, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 13)
        Me.Label6.TabIndex = 298
        Me.Label6.Text = "Recording Root Directory "
        Me.ToolTip1.SetToolTip(Me.Label6, "Indicate the route path where the records are stored")
        '
        'PlStorePath
        '
        Me.PlStorePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlStorePath.Location = New System.Drawing.Point(11, 111)
        Me.PlStorePath.MaxLength = 999
        Me.PlStorePath.Multiline = True
        Me.PlStorePath.Name = "PlStorePath"
        Me.PlStorePath.Size = New System.Drawing.Size(268, 79)
        Me.PlStorePath.TabIndex = 297
        Me.ToolTip1.SetToolTip(Me.PlStorePath, "Indicate the route path where the records are stored")
        '
        'SetPlayerPath
        '
        Me.SetPlayerPath.Location = New System.Drawing.Point(11, 83)
        Me.SetPlayerPath.Name = "SetPlayerPath"
        Me.SetPlayerPath.Size = New System.Drawing.Size(31, 22)
        Me.SetPlayerPath.TabIndex = 299
        Me.SetPlayerPath.Text = "Set"
        Me.ToolTip1.SetToolTip(Me.SetPlayerPath, "Set Root Path for Player")
        Me.SetPlayerPath.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.AllowBackup)
        Me.TabPage3.Controls.Add(Me.SetBackup)
        Me.TabPage3.Controls.Add(Me.BUPath)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(505, 272)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Backup"
        Me.ToolTip1.SetToolTip(Me.TabPage3, "Set eventual Backup data path")
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TANnumber)
        Me.TabPage2.Controls.Add(Me.StopRecorder)
        Me.TabPage2.Controls.Add(Me.ShowLast)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.ActivityLOG)
        Me.TabPage2.Controls.Add(Me.PublicMark)
        Me.TabPage2.Controls.Add(Me.MarkPersonal)
        Me.TabPage2.Controls.Add(Me.AMemory)
        Me.TabPage2.Controls.Add(Me.ARecDetz)
        Me.TabPage2.Controls.Add(Me.AStoric)
        Me.TabPage2.Controls.Add(Me.DelOR)
        Me.TabPage2.Controls.Add(Me.AClearCopy)
        Me.TabPage2.Controls.Add(Me.AllCutOut)
        Me.TabPage2.Controls.Add(Me.AllowInstantPlay)
        Me.TabPage2.Controls.Add(Me.AlCopy)
        Me.TabPage2.Controls.Add(Me.AllowDecrCopy)
        Me.TabPage2.Controls.Add(Me.NormAudio)
        Me.TabPage2.Controls.Add(Me.RecManLog)
        Me.TabPage2.Controls.Add(Me.AlDelete)
        Me.TabPage2.Controls.Add(Me.NoteEdit)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(505, 272)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Permissions"
        Me.ToolTip1.SetToolTip(Me.TabPage2, "Set permissions and views")
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TANnumber
        '
        Me.TANnumber.AutoSize = True
        Me.TANnumber.Location = New System.Drawing.Point(276, 200)
        Me.TANnumber.Name = "TANnumber"
        Me.TANnumber.Size = New System.Drawing.Size(48, 17)
        Me.TANnumber.TabIndex = 311
        Me.TANnumber.Text = "TAN"
        Me.ToolTip1.SetToolTip(Me.TANnumber, "Allow handlich Transaction Authentication Number")
        Me.TANnumber.UseVisualStyleBackColor = True
        '
        'RecManLog
        '
        Me.RecManLog.AutoSize = True
        Me.RecManLog.Checked = True
        Me.RecManLog.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RecManLog.Location = New System.Drawing.Point(15, 108)
        Me.RecManLog.Name = "RecManLog"
        Me.RecManLog.Size = New System.Drawing.Size(170, 17)
        Me.RecManLog.TabIndex = 245
        Me.RecManLog.Text = "Write record manipulation Log "
        Me.RecManLog.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ShowRP)
        Me.TabPage4.Controls.Add(Me.Label29)
        Me.TabPage4.Controls.Add(Me.RecPassword)
        Me.TabPage4.Controls.Add(Me.AutoRecon)
        Me.TabPage4.Controls.Add(Me.RECIPadr)
        Me.TabPage4.Controls.Add(Me.Label8)
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Controls.Add(Me.RECPort)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(505, 272)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Link to Recorder"
        Me.ToolTip1.SetToolTip(Me.TabPage4, "Set link to the recorder (for remote control and update data)")
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ShowRP
        '
        Me.ShowRP.AutoSize = True
        Me.ShowRP.Location = New System.Drawing.Point(114, 130)
        Me.ShowRP.Name = "ShowRP"
        Me.ShowRP.Size = New System.Drawing.Size(53, 17)
        Me.ShowRP.TabIndex = 310
        Me.ShowRP.Text = "Show"
        Me.ToolTip1.SetToolTip(Me.ShowRP, "Shows Password in clear letters")
        Me.ShowRP.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(49, 107)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(53, 13)
        Me.Label29.TabIndex = 309
        Me.Label29.Text = "Password"
        Me.ToolTip1.SetToolTip(Me.Label29, "Password to show recorder status")
        '
        'RecPassword
        '
        Me.RecPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecPassword.Location = New System.Drawing.Point(114, 104)
        Me.RecPassword.MaxLength = 40
        Me.RecPassword.Name = "RecPassword"
        Me.RecPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.RecPassword.Size = New System.Drawing.Size(127, 20)
        Me.RecPassword.TabIndex = 308
        Me.ToolTip1.SetToolTip(Me.RecPassword, "Password to show recorder status")
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.iQMdock)
        Me.TabPage5.Controls.Add(Me.FGiqm)
        Me.TabPage5.Controls.Add(Me.Label23)
        Me.TabPage5.Controls.Add(Me.Label13)
        Me.TabPage5.Controls.Add(Me.Label25)
        Me.TabPage5.Controls.Add(Me.IpPhoneAdr)
        Me.TabPage5.Controls.Add(Me.CN)
        Me.TabPage5.Controls.Add(Me.iSSIPadr)
        Me.TabPage5.Controls.Add(Me.iSSPort)
        Me.TabPage5.Controls.Add(Me.Label24)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(505, 272)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Link to iQM"
        Me.ToolTip1.SetToolTip(Me.TabPage5, "Set link to a iQM System if present")
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(13, 68)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(106, 13)
        Me.Label25.TabIndex = 41
        Me.Label25.Text = "iQM TCP/IP Address"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(13, 94)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(48, 13)
        Me.Label24.TabIndex = 43
        Me.Label24.Text = "iQM Port"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.RCmini)
        Me.TabPage6.Controls.Add(Me.UseLH)
        Me.TabPage6.Controls.Add(Me.RCpopup)
        Me.TabPage6.Controls.Add(Me.OwnTCP)
        Me.TabPage6.Controls.Add(Me.Label4)
        Me.TabPage6.Controls.Add(Me.RCport)
        Me.TabPage6.Controls.Add(Me.Label2)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(505, 272)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Reporting RC"
        Me.ToolTip1.SetToolTip(Me.TabPage6, "Set link to the reporting for remote control ")
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label1)
        Me.TabPage7.Controls.Add(Me.Label22)
        Me.TabPage7.Controls.Add(Me.NWDauto)
        Me.TabPage7.Controls.Add(Me.NWDstatus)
        Me.TabPage7.Controls.Add(Me.NWDremove)
        Me.TabPage7.Controls.Add(Me.NWDConnect)
        Me.TabPage7.Controls.Add(Me.NWDpath)
        Me.TabPage7.Controls.Add(Me.Label14)
        Me.TabPage7.Controls.Add(Me.NWDpass)
        Me.TabPage7.Controls.Add(Me.Label12)
        Me.TabPage7.Controls.Add(Me.Label11)
        Me.TabPage7.Controls.Add(Me.NWDuser)
        Me.TabPage7.Controls.Add(Me.Label10)
        Me.TabPage7.Controls.Add(Me.NWDrives)
        Me.TabPage7.Controls.Add(Me.Label7)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(505, 272)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Map"
        Me.ToolTip1.SetToolTip(Me.TabPage7, "Set a Network drive map (Option)")
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(461, 61)
        Me.Label1.TabIndex = 292
        Me.Label1.Text = "The PC should have access to the network drive where the records are stored. This " & _
            "is done on system side (recommended), as an (not recommended) option here you ca" & _
            "n map networks drives."
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(10, 2)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(461, 32)
        Me.Label22.TabIndex = 306
        Me.Label22.Text = "Leave this section blank in case of direct acces to a drive or http access (Sourc" & _
            "e parameter)"
        '
        'NWDauto
        '
        Me.NWDauto.AutoSize = True
        Me.NWDauto.BackColor = System.Drawing.Color.Transparent
        Me.NWDauto.ForeColor = System.Drawing.Color.Black
        Me.NWDauto.Location = New System.Drawing.Point(106, 114)
        Me.NWDauto.Name = "NWDauto"
        Me.NWDauto.Size = New System.Drawing.Size(130, 17)
        Me.NWDauto.TabIndex = 305
        Me.NWDauto.Text = "Connect automatically"
        Me.NWDauto.UseVisualStyleBackColor = False
        '
        'NWDstatus
        '
        Me.NWDstatus.AutoSize = True
        Me.NWDstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NWDstatus.Location = New System.Drawing.Point(258, 247)
        Me.NWDstatus.Name = "NWDstatus"
        Me.NWDstatus.Size = New System.Drawing.Size(114, 13)
        Me.NWDstatus.TabIndex = 304
        Me.NWDstatus.Text = "Status: Not connected"
        '
        'NWDremove
        '
        Me.NWDremove.Location = New System.Drawing.Point(180, 242)
        Me.NWDremove.Name = "NWDremove"
        Me.NWDremove.Size = New System.Drawing.Size(68, 22)
        Me.NWDremove.TabIndex = 303
        Me.NWDremove.Text = "Remove"
        Me.NWDremove.UseVisualStyleBackColor = True
        '
        'NWDConnect
        '
        Me.NWDConnect.Location = New System.Drawing.Point(106, 242)
        Me.NWDConnect.Name = "NWDConnect"
        Me.NWDConnect.Size = New System.Drawing.Size(68, 22)
        Me.NWDConnect.TabIndex = 302
        Me.NWDConnect.Text = "Connect"
        Me.NWDConnect.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 140)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 21)
        Me.Label10.TabIndex = 295
        Me.Label10.Text = "Drive"
        '
        'NWDrives
        '
        Me.NWDrives.FormattingEnabled = True
        Me.NWDrives.Location = New System.Drawing.Point(106, 137)
        Me.NWDrives.Name = "NWDrives"
        Me.NWDrives.Size = New System.Drawing.Size(136, 21)
        Me.NWDrives.TabIndex = 294
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(461, 32)
        Me.Label7.TabIndex = 293
        Me.Label7.Text = "Note that after mapping the network drive to a local drive name the root directory" & _
            " can be mapped on that."
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(13, 328)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(42, 13)
        Me.Label26.TabIndex = 305
        Me.Label26.Text = "Version"
        Me.ToolTip1.SetToolTip(Me.Label26, "Port of the http Player Server")
        '
        'CDRerr
        '
        Me.CDRerr.BackColor = System.Drawing.Color.Transparent
        Me.CDRerr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CDRerr.ForeColor = System.Drawing.Color.White
        Me.CDRerr.Location = New System.Drawing.Point(666, 582)
        Me.CDRerr.Name = "CDRerr"
        Me.CDRerr.Size = New System.Drawing.Size(121, 13)
        Me.CDRerr.TabIndex = 237
        Me.CDRerr.Text = "-"
        '
        'Setup_Help
        '
        Me.Setup_Help.BackColor = System.Drawing.Color.Transparent
        Me.Setup_Help.ForeColor = System.Drawing.Color.Black
        Me.Setup_Help.Location = New System.Drawing.Point(531, 101)
        Me.Setup_Help.Name = "Setup_Help"
        Me.Setup_Help.Size = New System.Drawing.Size(80, 27)
        Me.Setup_Help.TabIndex = 288
        Me.Setup_Help.Text = "Help (online)"
        Me.Setup_Help.UseVisualStyleBackColor = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(531, 145)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(87, 13)
        Me.LinkLabel1.TabIndex = 306
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "open trace folder"
        '
        'Konfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(658, 361)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.SaveStop)
        Me.Controls.Add(Me.Version)
        Me.Controls.Add(Me.Setup_Help)
        Me.Controls.Add(Me.DataSource)
        Me.Controls.Add(Me.CDRerr)
        Me.Controls.Add(Me.ExitSave)
        Me.Controls.Add(Me.ExitNoSave)
        Me.Controls.Add(Me.FGmain)
        Me.Controls.Add(Me.InTask)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Konfig"
        Me.Text = "Player Configuration"
        Me.DataSource.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
