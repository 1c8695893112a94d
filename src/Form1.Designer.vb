Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MainLog = New System.Windows.Forms.ListBox()
        Me.ActionCM = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MLdel1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MLauss1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MLcopy1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButPlay = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ButStop = New System.Windows.Forms.Button()
        Me.OrgUrl = New System.Windows.Forms.Label()
        Me.GoKonfig = New System.Windows.Forms.Button()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.MinButt = New System.Windows.Forms.Button()
        Me.PLabel1 = New System.Windows.Forms.Label()
        Me.PWTB = New System.Windows.Forms.TextBox()
        Me.RHeader = New System.Windows.Forms.Label()
        Me.SysStatus = New System.Windows.Forms.Label()
        Me.DirectorySearcher1 = New System.DirectoryServices.DirectorySearcher()
        Me.Period = New System.Windows.Forms.ComboBox()
        Me.AFilter = New System.Windows.Forms.TextBox()
        Me.BFilter = New System.Windows.Forms.TextBox()
        Me.TagFilter = New System.Windows.Forms.ComboBox()
        Me.MLmall = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrevRecord = New System.Windows.Forms.Button()
        Me.NextRecord = New System.Windows.Forms.Button()
        Me.MyHelp = New System.Windows.Forms.Button()
        Me.ButMute = New System.Windows.Forms.Button()
        Me.InstantPlay = New System.Windows.Forms.Button()
        Me.TTRpic = New System.Windows.Forms.PictureBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.RECtry = New System.Windows.Forms.Button()
        Me.RecRST = New System.Windows.Forms.Button()
        Me.AussB1 = New System.Windows.Forms.Button()
        Me.AussB2 = New System.Windows.Forms.Button()
        Me.ButX2 = New System.Windows.Forms.Button()
        Me.JustPlay = New System.Windows.Forms.Button()
        Me.BrowseFolder = New System.Windows.Forms.Button()
        Me.BrowseDir = New System.Windows.Forms.Label()
        Me.iQMLinkLed = New System.Windows.Forms.TextBox()
        Me.iQMLIst = New System.Windows.Forms.Button()
        Me.iQMablist = New System.Windows.Forms.TextBox()
        Me.iQMlistLed = New System.Windows.Forms.TextBox()
        Me.LabRC = New System.Windows.Forms.Label()
        Me.EditNote = New System.Windows.Forms.Button()
        Me.Archiv = New System.Windows.Forms.Button()
        Me.iQMlab = New System.Windows.Forms.Label()
        Me.NoteText = New System.Windows.Forms.TextBox()
        Me.Volsumme2 = New System.Windows.Forms.TrackBar()
        Me.RightVolume2 = New System.Windows.Forms.TrackBar()
        Me.LeftVolume2 = New System.Windows.Forms.TrackBar()
        Me.PlayRC = New System.Windows.Forms.Label()
        Me.S_Monat = New System.Windows.Forms.ComboBox()
        Me.NoFiles = New System.Windows.Forms.Label()
        Me.TransSW = New System.Windows.Forms.TrackBar()
        Me.TransPictureBox = New System.Windows.Forms.PictureBox()
        Me.NoRoot = New System.Windows.Forms.PictureBox()
        Me.Snap1 = New System.Windows.Forms.Button()
        Me.Snap3 = New System.Windows.Forms.Button()
        Me.Snap2 = New System.Windows.Forms.Button()
        Me.Snap4 = New System.Windows.Forms.Button()
        Me.AussALL = New System.Windows.Forms.Button()
        Me.LabProc = New System.Windows.Forms.TextBox()
        Me.FDim = New System.Windows.Forms.TextBox()
        Me.DelLeft = New System.Windows.Forms.ProgressBar()
        Me.DelRight = New System.Windows.Forms.ProgressBar()
        Me.LOnOff = New System.Windows.Forms.Button()
        Me.ROnOff = New System.Windows.Forms.Button()
        Me.RecPosition2 = New MB.Controls.ColorSlider()
        Me.LabEnc = New System.Windows.Forms.PictureBox()
        Me.PlessVolume = New System.Windows.Forms.PictureBox()
        Me.Daempf3 = New System.Windows.Forms.Button()
        Me.Daempf2 = New System.Windows.Forms.Button()
        Me.TPB1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.LBschoen = New System.Windows.Forms.ListBox()
        Me.SysFlist = New System.Windows.Forms.Button()
        Me.MyFavList = New System.Windows.Forms.Button()
        Me.LastNR = New System.Windows.Forms.Button()
        Me.Keyw = New System.Windows.Forms.Button()
        Me.MoreUser = New System.Windows.Forms.ComboBox()
        Me.ExitRecorder = New System.Windows.Forms.Button()
        Me.MaxVol = New System.Windows.Forms.Label()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.SetmyVol = New System.Windows.Forms.Button()
        Me.myVol = New System.Windows.Forms.Label()
        Me.VPB2 = New System.Windows.Forms.PictureBox()
        Me.VPB3 = New System.Windows.Forms.PictureBox()
        Me.Counterbox = New System.Windows.Forms.PictureBox()
        Me.BeepButt = New System.Windows.Forms.Label()
        Me.PlessCDR = New System.Windows.Forms.PictureBox()
        Me.LabMinDur2 = New System.Windows.Forms.Label()
        Me.LabMaxDur2 = New System.Windows.Forms.Label()
        Me.LabCNTup = New System.Windows.Forms.Label()
        Me.LabCNTdown = New System.Windows.Forms.Label()
        Me.PlistCnt = New System.Windows.Forms.Label()
        Me.RecCNT = New System.Windows.Forms.Label()
        Me.DateLab = New System.Windows.Forms.Label()
        Me.SlMemory = New System.Windows.Forms.PictureBox()
        Me.LabCaller = New System.Windows.Forms.Label()
        Me.LabCalled = New System.Windows.Forms.Label()
        Me.LabID = New System.Windows.Forms.Label()
        Me.LabTTA = New System.Windows.Forms.Label()
        Me.Richtpic = New System.Windows.Forms.PictureBox()
        Me.LabEintr = New System.Windows.Forms.Label()
        Me.LabMark = New System.Windows.Forms.Label()
        Me.ManiStatus = New System.Windows.Forms.Label()
        Me.Looping1 = New System.Windows.Forms.Button()
        Me.SSysFlist = New System.Windows.Forms.Button()
        Me.SMyFavList = New System.Windows.Forms.Button()
        Me.Export = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.DateHeader = New System.Windows.Forms.Label()
        Me.ButFS1 = New System.Windows.Forms.Button()
        Me.Normlist = New System.Windows.Forms.Button()
        Me.ConHelp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.About = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.CopyMyToSys = New System.Windows.Forms.Button()
        Me.PanelSource = New System.Windows.Forms.Panel()
        Me.iQMLink = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox34 = New System.Windows.Forms.PictureBox()
        Me.PictureBox35 = New System.Windows.Forms.PictureBox()
        Me.PictureBox37 = New System.Windows.Forms.PictureBox()
        Me.PictureBox38 = New System.Windows.Forms.PictureBox()
        Me.PictureBox39 = New System.Windows.Forms.PictureBox()
        Me.PictureBox40 = New System.Windows.Forms.PictureBox()
        Me.PictureBox41 = New System.Windows.Forms.PictureBox()
        Me.PictureBox42 = New System.Windows.Forms.PictureBox()
        Me.PictureBox43 = New System.Windows.Forms.PictureBox()
        Me.PictureBox44 = New System.Windows.Forms.PictureBox()
        Me.PictureBox45 = New System.Windows.Forms.PictureBox()
        Me.PictureBox46 = New System.Windows.Forms.PictureBox()
        Me.PanelFilter = New System.Windows.Forms.Panel()
        Me.IOout = New System.Windows.Forms.Button()
        Me.TANtext = New System.Windows.Forms.TextBox()
        Me.IOin = New System.Windows.Forms.Button()
        Me.StoreTAN = New System.Windows.Forms.Button()
        Me.Nstoric = New System.Windows.Forms.Label()
        Me.Nminus = New System.Windows.Forms.Label()
        Me.NPlus = New System.Windows.Forms.Label()
        Me.Aussrec = New System.Windows.Forms.Button()
        Me.Ausspin2 = New System.Windows.Forms.Button()
        Me.Auss1A = New System.Windows.Forms.Label()
        Me.Auss1B = New System.Windows.Forms.Label()
        Me.Auss2A = New System.Windows.Forms.Label()
        Me.Auss3A = New System.Windows.Forms.Label()
        Me.Auss4A = New System.Windows.Forms.Label()
        Me.Auss2B = New System.Windows.Forms.Label()
        Me.Auss3B = New System.Windows.Forms.Label()
        Me.Auss4B = New System.Windows.Forms.Label()
        Me.NAussLoop = New System.Windows.Forms.Button()
        Me.MP3Butt = New System.Windows.Forms.Label()
        Me.SRVtry = New System.Windows.Forms.Label()
        Me.RecSymb = New System.Windows.Forms.Button()
        Me.ChinRec = New System.Windows.Forms.Label()
        Me.ChinTent = New System.Windows.Forms.Label()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.EE = New System.Windows.Forms.Button()
        Me.Frec = New System.Windows.Forms.Label()
        Me.Heartbeat = New System.Windows.Forms.Label()
        Me.FileAct = New System.Windows.Forms.Label()
        Me.PcapButt = New System.Windows.Forms.Label()
        Me.WavButt = New System.Windows.Forms.Label()
        Me.LessDir = New System.Windows.Forms.PictureBox()
        Me.convertToWave = New System.Windows.Forms.Button()
        Me.UpdateBut = New System.Windows.Forms.Button()
        Me.UserSperre = New System.Windows.Forms.Button()
        Me.ContSetup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Beep3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Transcription = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Setup = New System.Windows.Forms.ToolStripMenuItem()
        Me.Arbeitsbuffer = New System.Windows.Forms.ListBox()
        Me.iQMArbeitsbuffer = New System.Windows.Forms.ListBox()
        Me.JobBuffer = New System.Windows.Forms.ListBox()
        Me.OptionPannel = New System.Windows.Forms.Label()
        Me.PLTimer = New System.Windows.Forms.Timer(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.RescUeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Tafel1 = New System.Windows.Forms.PictureBox()
        Me.Tafel2 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox28 = New System.Windows.Forms.PictureBox()
        Me.GLButPlay = New System.Windows.Forms.PictureBox()
        Me.GL2ButPlay = New System.Windows.Forms.PictureBox()
        Me.GL2ButStop = New System.Windows.Forms.PictureBox()
        Me.GL2EE = New System.Windows.Forms.PictureBox()
        Me.PictureBox36 = New System.Windows.Forms.PictureBox()
        Me.Deckel = New System.Windows.Forms.PictureBox()
        Me.VPB1 = New System.Windows.Forms.PictureBox()
        Me.GlimSearch = New System.Windows.Forms.PictureBox()
        Me.Picwave = New System.Windows.Forms.PictureBox()
        Me.StrichO = New System.Windows.Forms.PictureBox()
        Me.SuchPan = New System.Windows.Forms.Panel()
        Me.PcapGlimm = New System.Windows.Forms.PictureBox()
        Me.mp3Glimm1 = New System.Windows.Forms.PictureBox()
        Me.WavGlimm = New System.Windows.Forms.PictureBox()
        Me.TabHeader = New System.Windows.Forms.Label()
        Me.Gl2Keyw = New System.Windows.Forms.PictureBox()
        Me.GlimKeyw = New System.Windows.Forms.PictureBox()
        Me.PanMem = New System.Windows.Forms.Panel()
        Me.GLNAussLoop = New System.Windows.Forms.PictureBox()
        Me.Ziehen = New System.Windows.Forms.Label()
        Me.PplGr = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PegelBGD = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.rArbeitsbuffer = New System.Windows.Forms.ListBox()
        Me.htttpTimeOut = New System.Windows.Forms.Timer(Me.components)
        Me.httpTimer = New System.Windows.Forms.Timer(Me.components)
        Me.RightVal = New System.Windows.Forms.Label()
        Me.leftVal = New System.Windows.Forms.Label()
        Me.VolVal = New System.Windows.Forms.Label()
        Me.InfoPanel = New System.Windows.Forms.Panel()
        Me.InfoL = New System.Windows.Forms.Label()
        Me.InfoID = New System.Windows.Forms.Label()
        Me.InfoR = New System.Windows.Forms.Label()
        Me.StrichU = New System.Windows.Forms.PictureBox()
        Me.myH = New System.Windows.Forms.Label()
        Me.myhH = New System.Windows.Forms.Label()
        Me.CntPannel = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.PictureBox20 = New System.Windows.Forms.PictureBox()
        Me.PictureBox21 = New System.Windows.Forms.PictureBox()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox23 = New System.Windows.Forms.PictureBox()
        Me.PictureBox24 = New System.Windows.Forms.PictureBox()
        Me.PictureBox25 = New System.Windows.Forms.PictureBox()
        Me.PictureBox26 = New System.Windows.Forms.PictureBox()
        Me.PictureBox27 = New System.Windows.Forms.PictureBox()
        Me.PictureBox29 = New System.Windows.Forms.PictureBox()
        Me.PictureBox30 = New System.Windows.Forms.PictureBox()
        Me.PictureBox31 = New System.Windows.Forms.PictureBox()
        Me.PictureBox32 = New System.Windows.Forms.PictureBox()
        Me.PictureBox33 = New System.Windows.Forms.PictureBox()
        Me.RecPannel = New System.Windows.Forms.Panel()
        Me.RecMessage = New System.Windows.Forms.Label()
        Me.RecTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Hertzschlag = New System.Windows.Forms.Timer(Me.components)
        Me.MediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.ActionCM.SuspendLayout()
        CType(Me.TTRpic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Volsumme2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightVolume2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftVolume2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransSW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NoRoot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabEnc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlessVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPB1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VPB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VPB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Counterbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlessCDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SlMemory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Richtpic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ConHelp.SuspendLayout()
        Me.PanelSource.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox46, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFilter.SuspendLayout()
        CType(Me.LessDir, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContSetup.SuspendLayout()
        CType(Me.Tafel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tafel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GLButPlay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GL2ButPlay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GL2ButStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GL2EE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Deckel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VPB1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GlimSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picwave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StrichO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuchPan.SuspendLayout()
        CType(Me.PcapGlimm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mp3Glimm1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WavGlimm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gl2Keyw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GlimKeyw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanMem.SuspendLayout()
        CType(Me.GLNAussLoop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PplGr.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PegelBGD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.InfoPanel.SuspendLayout()
        CType(Me.StrichU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CntPannel.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox33, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RecPannel.SuspendLayout()
        CType(Me.MediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLog
        '
        Me.MainLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.MainLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MainLog.ContextMenuStrip = Me.ActionCM
        resources.ApplyResources(Me.MainLog, "MainLog")
        Me.MainLog.ForeColor = System.Drawing.Color.White
        Me.MainLog.FormattingEnabled = True
        Me.MainLog.Name = "MainLog"
        Me.MainLog.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ToolTip1.SetToolTip(Me.MainLog, resources.GetString("MainLog.ToolTip"))
        '
        'ActionCM
        '
        Me.ActionCM.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ActionCM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MLdel1, Me.MLauss1, Me.MLcopy1})
        Me.ActionCM.Name = "ContHelp"
        resources.ApplyResources(Me.ActionCM, "ActionCM")
        '
        'MLdel1
        '
        Me.MLdel1.BackColor = System.Drawing.Color.Transparent
        Me.MLdel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.MLdel1, "MLdel1")
        Me.MLdel1.Name = "MLdel1"
        '
        'MLauss1
        '
        Me.MLauss1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MLauss1.Name = "MLauss1"
        resources.ApplyResources(Me.MLauss1, "MLauss1")
        '
        'MLcopy1
        '
        Me.MLcopy1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MLcopy1.Name = "MLcopy1"
        resources.ApplyResources(Me.MLcopy1, "MLcopy1")
        '
        'ButPlay
        '
        Me.ButPlay.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.ButPlay, "ButPlay")
        Me.ButPlay.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.ButPlay.ForeColor = System.Drawing.Color.White
        Me.ButPlay.Name = "ButPlay"
        Me.ToolTip1.SetToolTip(Me.ButPlay, resources.GetString("ButPlay.ToolTip"))
        Me.ButPlay.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'ButStop
        '
        Me.ButStop.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.ButStop, "ButStop")
        Me.ButStop.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.ButStop.ForeColor = System.Drawing.Color.White
        Me.ButStop.Name = "ButStop"
        Me.ToolTip1.SetToolTip(Me.ButStop, resources.GetString("ButStop.ToolTip"))
        Me.ButStop.UseVisualStyleBackColor = False
        '
        'OrgUrl
        '
        Me.OrgUrl.BackColor = System.Drawing.Color.DimGray
        Me.OrgUrl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.OrgUrl, "OrgUrl")
        Me.OrgUrl.ForeColor = System.Drawing.Color.White
        Me.OrgUrl.Name = "OrgUrl"
        Me.ToolTip1.SetToolTip(Me.OrgUrl, resources.GetString("OrgUrl.ToolTip"))
        '
        'GoKonfig
        '
        Me.GoKonfig.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.GoKonfig, "GoKonfig")
        Me.GoKonfig.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.GoKonfig.FlatAppearance.BorderSize = 0
        Me.GoKonfig.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.GoKonfig.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.GoKonfig.ForeColor = System.Drawing.Color.Transparent
        Me.GoKonfig.Name = "GoKonfig"
        Me.ToolTip1.SetToolTip(Me.GoKonfig, resources.GetString("GoKonfig.ToolTip"))
        Me.GoKonfig.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.ExitBut, "ExitBut")
        Me.ExitBut.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ExitBut.FlatAppearance.BorderSize = 0
        Me.ExitBut.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ExitBut.ForeColor = System.Drawing.Color.White
        Me.ExitBut.Name = "ExitBut"
        Me.ToolTip1.SetToolTip(Me.ExitBut, resources.GetString("ExitBut.ToolTip"))
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'MinButt
        '
        Me.MinButt.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.MinButt, "MinButt")
        Me.MinButt.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.MinButt.FlatAppearance.BorderSize = 0
        Me.MinButt.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.MinButt.ForeColor = System.Drawing.Color.White
        Me.MinButt.Name = "MinButt"
        Me.ToolTip1.SetToolTip(Me.MinButt, resources.GetString("MinButt.ToolTip"))
        Me.MinButt.UseVisualStyleBackColor = False
        '
        'PLabel1
        '
        Me.PLabel1.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.PLabel1, "PLabel1")
        Me.PLabel1.ForeColor = System.Drawing.Color.White
        Me.PLabel1.Name = "PLabel1"
        Me.ToolTip1.SetToolTip(Me.PLabel1, resources.GetString("PLabel1.ToolTip"))
        '
        'PWTB
        '
        Me.PWTB.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.PWTB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PWTB.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.PWTB, "PWTB")
        Me.PWTB.Name = "PWTB"
        Me.PWTB.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PWTB, resources.GetString("PWTB.ToolTip"))
        '
        'RHeader
        '
        Me.RHeader.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.RHeader, "RHeader")
        Me.RHeader.ForeColor = System.Drawing.Color.White
        Me.RHeader.Name = "RHeader"
        Me.ToolTip1.SetToolTip(Me.RHeader, resources.GetString("RHeader.ToolTip"))
        '
        'SysStatus
        '
        Me.SysStatus.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.SysStatus, "SysStatus")
        Me.SysStatus.ForeColor = System.Drawing.Color.White
        Me.SysStatus.Name = "SysStatus"
        Me.ToolTip1.SetToolTip(Me.SysStatus, resources.GetString("SysStatus.ToolTip"))
        '
        'DirectorySearcher1
        '
        Me.DirectorySearcher1.ClientTimeout = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerPageTimeLimit = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerTimeLimit = System.TimeSpan.Parse("-00:00:01")
        '
        'Period
        '
        Me.Period.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.Period.DropDownHeight = 362
        resources.ApplyResources(Me.Period, "Period")
        Me.Period.ForeColor = System.Drawing.Color.White
        Me.Period.FormattingEnabled = True
        Me.Period.Name = "Period"
        Me.ToolTip1.SetToolTip(Me.Period, resources.GetString("Period.ToolTip"))
        '
        'AFilter
        '
        Me.AFilter.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.AFilter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.AFilter, "AFilter")
        Me.AFilter.ForeColor = System.Drawing.Color.White
        Me.AFilter.Name = "AFilter"
        Me.ToolTip1.SetToolTip(Me.AFilter, resources.GetString("AFilter.ToolTip"))
        '
        'BFilter
        '
        Me.BFilter.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.BFilter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.BFilter, "BFilter")
        Me.BFilter.ForeColor = System.Drawing.Color.White
        Me.BFilter.Name = "BFilter"
        Me.ToolTip1.SetToolTip(Me.BFilter, resources.GetString("BFilter.ToolTip"))
        '
        'TagFilter
        '
        Me.TagFilter.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.TagFilter.DropDownHeight = 420
        Me.TagFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.TagFilter, "TagFilter")
        Me.TagFilter.ForeColor = System.Drawing.Color.White
        Me.TagFilter.FormattingEnabled = True
        Me.TagFilter.Name = "TagFilter"
        Me.ToolTip1.SetToolTip(Me.TagFilter, resources.GetString("TagFilter.ToolTip"))
        '
        'MLmall
        '
        Me.MLmall.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.MLmall, "MLmall")
        Me.MLmall.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.MLmall.FlatAppearance.BorderSize = 2
        Me.MLmall.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.MLmall.ForeColor = System.Drawing.Color.Transparent
        Me.MLmall.Name = "MLmall"
        Me.ToolTip1.SetToolTip(Me.MLmall, resources.GetString("MLmall.ToolTip"))
        Me.MLmall.UseVisualStyleBackColor = False
        '
        'PrevRecord
        '
        Me.PrevRecord.BackColor = System.Drawing.Color.Gray
        resources.ApplyResources(Me.PrevRecord, "PrevRecord")
        Me.PrevRecord.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.PrevRecord.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PrevRecord.ForeColor = System.Drawing.Color.Transparent
        Me.PrevRecord.Name = "PrevRecord"
        Me.ToolTip1.SetToolTip(Me.PrevRecord, resources.GetString("PrevRecord.ToolTip"))
        Me.PrevRecord.UseVisualStyleBackColor = False
        '
        'NextRecord
        '
        Me.NextRecord.BackColor = System.Drawing.Color.Gray
        resources.ApplyResources(Me.NextRecord, "NextRecord")
        Me.NextRecord.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.NextRecord.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.NextRecord.ForeColor = System.Drawing.Color.Transparent
        Me.NextRecord.Name = "NextRecord"
        Me.ToolTip1.SetToolTip(Me.NextRecord, resources.GetString("NextRecord.ToolTip"))
        Me.NextRecord.UseVisualStyleBackColor = False
        '
        'MyHelp
        '
        Me.MyHelp.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.MyHelp, "MyHelp")
        Me.MyHelp.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.MyHelp.FlatAppearance.BorderSize = 0
        Me.MyHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.MyHelp.ForeColor = System.Drawing.Color.Transparent
        Me.MyHelp.Name = "MyHelp"
        Me.ToolTip1.SetToolTip(Me.MyHelp, resources.GetString("MyHelp.ToolTip"))
        Me.MyHelp.UseVisualStyleBackColor = False
        '
        'ButMute
        '
        Me.ButMute.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.ButMute, "ButMute")
        Me.ButMute.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.ButMute.FlatAppearance.BorderSize = 0
        Me.ButMute.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButMute.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButMute.ForeColor = System.Drawing.Color.Transparent
        Me.ButMute.Name = "ButMute"
        Me.ToolTip1.SetToolTip(Me.ButMute, resources.GetString("ButMute.ToolTip"))
        Me.ButMute.UseVisualStyleBackColor = False
        '
        'InstantPlay
        '
        Me.InstantPlay.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.InstantPlay, "InstantPlay")
        Me.InstantPlay.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.InstantPlay.FlatAppearance.BorderSize = 0
        Me.InstantPlay.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.InstantPlay.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.InstantPlay.ForeColor = System.Drawing.Color.Red
        Me.InstantPlay.Name = "InstantPlay"
        Me.ToolTip1.SetToolTip(Me.InstantPlay, resources.GetString("InstantPlay.ToolTip"))
        Me.InstantPlay.UseVisualStyleBackColor = False
        '
        'TTRpic
        '
        Me.TTRpic.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.TTRpic, "TTRpic")
        Me.TTRpic.Name = "TTRpic"
        Me.TTRpic.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TTRpic, resources.GetString("TTRpic.ToolTip"))
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.ForeColor = System.Drawing.Color.White
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ToolTip1.SetToolTip(Me.ListView1, resources.GetString("ListView1.ToolTip"))
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'RECtry
        '
        Me.RECtry.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.RECtry, "RECtry")
        Me.RECtry.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.RECtry.FlatAppearance.BorderSize = 2
        Me.RECtry.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.RECtry.ForeColor = System.Drawing.Color.White
        Me.RECtry.Name = "RECtry"
        Me.ToolTip1.SetToolTip(Me.RECtry, resources.GetString("RECtry.ToolTip"))
        Me.RECtry.UseVisualStyleBackColor = False
        '
        'RecRST
        '
        Me.RecRST.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.RecRST, "RecRST")
        Me.RecRST.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.RecRST.FlatAppearance.BorderSize = 2
        Me.RecRST.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.RecRST.ForeColor = System.Drawing.Color.Transparent
        Me.RecRST.Name = "RecRST"
        Me.ToolTip1.SetToolTip(Me.RecRST, resources.GetString("RecRST.ToolTip"))
        Me.RecRST.UseVisualStyleBackColor = False
        '
        'AussB1
        '
        Me.AussB1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.AussB1, "AussB1")
        Me.AussB1.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.AussB1.ForeColor = System.Drawing.Color.White
        Me.AussB1.Name = "AussB1"
        Me.ToolTip1.SetToolTip(Me.AussB1, resources.GetString("AussB1.ToolTip"))
        Me.AussB1.UseVisualStyleBackColor = False
        '
        'AussB2
        '
        Me.AussB2.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.AussB2, "AussB2")
        Me.AussB2.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.AussB2.ForeColor = System.Drawing.Color.White
        Me.AussB2.Name = "AussB2"
        Me.ToolTip1.SetToolTip(Me.AussB2, resources.GetString("AussB2.ToolTip"))
        Me.AussB2.UseVisualStyleBackColor = False
        '
        'ButX2
        '
        Me.ButX2.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.ButX2, "ButX2")
        Me.ButX2.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.ButX2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButX2.ForeColor = System.Drawing.Color.Transparent
        Me.ButX2.Name = "ButX2"
        Me.ToolTip1.SetToolTip(Me.ButX2, resources.GetString("ButX2.ToolTip"))
        Me.ButX2.UseVisualStyleBackColor = False
        '
        'JustPlay
        '
        Me.JustPlay.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.JustPlay, "JustPlay")
        Me.JustPlay.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.JustPlay.FlatAppearance.BorderSize = 0
        Me.JustPlay.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.JustPlay.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.JustPlay.ForeColor = System.Drawing.Color.Transparent
        Me.JustPlay.Name = "JustPlay"
        Me.ToolTip1.SetToolTip(Me.JustPlay, resources.GetString("JustPlay.ToolTip"))
        Me.JustPlay.UseVisualStyleBackColor = False
        '
        'BrowseFolder
        '
        Me.BrowseFolder.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BrowseFolder, "BrowseFolder")
        Me.BrowseFolder.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.BrowseFolder.FlatAppearance.BorderSize = 0
        Me.BrowseFolder.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.BrowseFolder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BrowseFolder.ForeColor = System.Drawing.Color.Transparent
        Me.BrowseFolder.Name = "BrowseFolder"
        Me.ToolTip1.SetToolTip(Me.BrowseFolder, resources.GetString("BrowseFolder.ToolTip"))
        Me.BrowseFolder.UseVisualStyleBackColor = False
        '
        'BrowseDir
        '
        Me.BrowseDir.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.BrowseDir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BrowseDir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.BrowseDir, "BrowseDir")
        Me.BrowseDir.ForeColor = System.Drawing.Color.White
        Me.BrowseDir.Name = "BrowseDir"
        Me.ToolTip1.SetToolTip(Me.BrowseDir, resources.GetString("BrowseDir.ToolTip"))
        '
        'iQMLinkLed
        '
        resources.ApplyResources(Me.iQMLinkLed, "iQMLinkLed")
        Me.iQMLinkLed.BackColor = System.Drawing.Color.Red
        Me.iQMLinkLed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.iQMLinkLed.Name = "iQMLinkLed"
        Me.ToolTip1.SetToolTip(Me.iQMLinkLed, resources.GetString("iQMLinkLed.ToolTip"))
        '
        'iQMLIst
        '
        Me.iQMLIst.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.iQMLIst, "iQMLIst")
        Me.iQMLIst.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.iQMLIst.FlatAppearance.BorderSize = 2
        Me.iQMLIst.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.iQMLIst.ForeColor = System.Drawing.Color.Transparent
        Me.iQMLIst.Name = "iQMLIst"
        Me.ToolTip1.SetToolTip(Me.iQMLIst, resources.GetString("iQMLIst.ToolTip"))
        Me.iQMLIst.UseVisualStyleBackColor = False
        '
        'iQMablist
        '
        Me.iQMablist.BackColor = System.Drawing.Color.DimGray
        Me.iQMablist.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.iQMablist, "iQMablist")
        Me.iQMablist.ForeColor = System.Drawing.Color.White
        Me.iQMablist.Name = "iQMablist"
        Me.iQMablist.ReadOnly = True
        Me.iQMablist.TabStop = False
        Me.ToolTip1.SetToolTip(Me.iQMablist, resources.GetString("iQMablist.ToolTip"))
        '
        'iQMlistLed
        '
        resources.ApplyResources(Me.iQMlistLed, "iQMlistLed")
        Me.iQMlistLed.BackColor = System.Drawing.Color.Gray
        Me.iQMlistLed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.iQMlistLed.Name = "iQMlistLed"
        Me.ToolTip1.SetToolTip(Me.iQMlistLed, resources.GetString("iQMlistLed.ToolTip"))
        '
        'LabRC
        '
        Me.LabRC.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        resources.ApplyResources(Me.LabRC, "LabRC")
        Me.LabRC.ForeColor = System.Drawing.Color.GreenYellow
        Me.LabRC.Name = "LabRC"
        Me.ToolTip1.SetToolTip(Me.LabRC, resources.GetString("LabRC.ToolTip"))
        '
        'EditNote
        '
        Me.EditNote.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.EditNote, "EditNote")
        Me.EditNote.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.EditNote.FlatAppearance.BorderSize = 0
        Me.EditNote.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.EditNote.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.EditNote.ForeColor = System.Drawing.Color.Transparent
        Me.EditNote.Name = "EditNote"
        Me.ToolTip1.SetToolTip(Me.EditNote, resources.GetString("EditNote.ToolTip"))
        Me.EditNote.UseVisualStyleBackColor = False
        '
        'Archiv
        '
        Me.Archiv.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.Archiv, "Archiv")
        Me.Archiv.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Archiv.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Archiv.ForeColor = System.Drawing.Color.Transparent
        Me.Archiv.Name = "Archiv"
        Me.ToolTip1.SetToolTip(Me.Archiv, resources.GetString("Archiv.ToolTip"))
        Me.Archiv.UseVisualStyleBackColor = False
        '
        'iQMlab
        '
        Me.iQMlab.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.iQMlab, "iQMlab")
        Me.iQMlab.ForeColor = System.Drawing.Color.White
        Me.iQMlab.Name = "iQMlab"
        Me.ToolTip1.SetToolTip(Me.iQMlab, resources.GetString("iQMlab.ToolTip"))
        '
        'NoteText
        '
        Me.NoteText.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.NoteText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.NoteText, "NoteText")
        Me.NoteText.ForeColor = System.Drawing.Color.White
        Me.NoteText.Name = "NoteText"
        Me.ToolTip1.SetToolTip(Me.NoteText, resources.GetString("NoteText.ToolTip"))
        '
        'Volsumme2
        '
        resources.ApplyResources(Me.Volsumme2, "Volsumme2")
        Me.Volsumme2.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.Volsumme2.Maximum = 100
        Me.Volsumme2.Name = "Volsumme2"
        Me.Volsumme2.TickFrequency = 10
        Me.Volsumme2.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ToolTip1.SetToolTip(Me.Volsumme2, resources.GetString("Volsumme2.ToolTip"))
        Me.Volsumme2.Value = 100
        '
        'RightVolume2
        '
        resources.ApplyResources(Me.RightVolume2, "RightVolume2")
        Me.RightVolume2.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.RightVolume2.Maximum = 50
        Me.RightVolume2.Name = "RightVolume2"
        Me.RightVolume2.TickFrequency = 5
        Me.RightVolume2.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ToolTip1.SetToolTip(Me.RightVolume2, resources.GetString("RightVolume2.ToolTip"))
        Me.RightVolume2.Value = 50
        '
        'LeftVolume2
        '
        resources.ApplyResources(Me.LeftVolume2, "LeftVolume2")
        Me.LeftVolume2.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.LeftVolume2.Maximum = 50
        Me.LeftVolume2.Name = "LeftVolume2"
        Me.LeftVolume2.TickFrequency = 5
        Me.LeftVolume2.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ToolTip1.SetToolTip(Me.LeftVolume2, resources.GetString("LeftVolume2.ToolTip"))
        Me.LeftVolume2.Value = 50
        '
        'PlayRC
        '
        Me.PlayRC.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PlayRC, "PlayRC")
        Me.PlayRC.ForeColor = System.Drawing.Color.GreenYellow
        Me.PlayRC.Name = "PlayRC"
        Me.ToolTip1.SetToolTip(Me.PlayRC, resources.GetString("PlayRC.ToolTip"))
        '
        'S_Monat
        '
        Me.S_Monat.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        resources.ApplyResources(Me.S_Monat, "S_Monat")
        Me.S_Monat.ForeColor = System.Drawing.Color.White
        Me.S_Monat.FormattingEnabled = True
        Me.S_Monat.Name = "S_Monat"
        Me.ToolTip1.SetToolTip(Me.S_Monat, resources.GetString("S_Monat.ToolTip"))
        '
        'NoFiles
        '
        Me.NoFiles.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(50, Byte), Integer))
        resources.ApplyResources(Me.NoFiles, "NoFiles")
        Me.NoFiles.ForeColor = System.Drawing.Color.White
        Me.NoFiles.Name = "NoFiles"
        Me.ToolTip1.SetToolTip(Me.NoFiles, resources.GetString("NoFiles.ToolTip"))
        '
        'TransSW
        '
        resources.ApplyResources(Me.TransSW, "TransSW")
        Me.TransSW.BackColor = System.Drawing.Color.Gray
        Me.TransSW.Maximum = 100
        Me.TransSW.Name = "TransSW"
        Me.TransSW.TickFrequency = 5
        Me.TransSW.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ToolTip1.SetToolTip(Me.TransSW, resources.GetString("TransSW.ToolTip"))
        Me.TransSW.Value = 100
        '
        'TransPictureBox
        '
        Me.TransPictureBox.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TransPictureBox, "TransPictureBox")
        Me.TransPictureBox.Name = "TransPictureBox"
        Me.TransPictureBox.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TransPictureBox, resources.GetString("TransPictureBox.ToolTip"))
        '
        'NoRoot
        '
        Me.NoRoot.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.NoRoot, "NoRoot")
        Me.NoRoot.Name = "NoRoot"
        Me.NoRoot.TabStop = False
        Me.ToolTip1.SetToolTip(Me.NoRoot, resources.GetString("NoRoot.ToolTip"))
        '
        'Snap1
        '
        Me.Snap1.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.Snap1, "Snap1")
        Me.Snap1.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Snap1.ForeColor = System.Drawing.Color.Black
        Me.Snap1.Name = "Snap1"
        Me.ToolTip1.SetToolTip(Me.Snap1, resources.GetString("Snap1.ToolTip"))
        Me.Snap1.UseVisualStyleBackColor = False
        '
        'Snap3
        '
        Me.Snap3.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.Snap3, "Snap3")
        Me.Snap3.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Snap3.ForeColor = System.Drawing.Color.Black
        Me.Snap3.Name = "Snap3"
        Me.ToolTip1.SetToolTip(Me.Snap3, resources.GetString("Snap3.ToolTip"))
        Me.Snap3.UseVisualStyleBackColor = False
        '
        'Snap2
        '
        Me.Snap2.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.Snap2, "Snap2")
        Me.Snap2.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Snap2.ForeColor = System.Drawing.Color.Black
        Me.Snap2.Name = "Snap2"
        Me.ToolTip1.SetToolTip(Me.Snap2, resources.GetString("Snap2.ToolTip"))
        Me.Snap2.UseVisualStyleBackColor = False
        '
        'Snap4
        '
        Me.Snap4.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.Snap4, "Snap4")
        Me.Snap4.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Snap4.ForeColor = System.Drawing.Color.Black
        Me.Snap4.Name = "Snap4"
        Me.ToolTip1.SetToolTip(Me.Snap4, resources.GetString("Snap4.ToolTip"))
        Me.Snap4.UseVisualStyleBackColor = False
        '
        'AussALL
        '
        Me.AussALL.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.AussALL, "AussALL")
        Me.AussALL.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.AussALL.FlatAppearance.BorderSize = 0
        Me.AussALL.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.AussALL.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.AussALL.ForeColor = System.Drawing.Color.Transparent
        Me.AussALL.Name = "AussALL"
        Me.ToolTip1.SetToolTip(Me.AussALL, resources.GetString("AussALL.ToolTip"))
        Me.AussALL.UseVisualStyleBackColor = False
        '
        'LabProc
        '
        Me.LabProc.BackColor = System.Drawing.Color.Black
        Me.LabProc.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.LabProc, "LabProc")
        Me.LabProc.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabProc.Name = "LabProc"
        Me.LabProc.ReadOnly = True
        Me.LabProc.TabStop = False
        Me.ToolTip1.SetToolTip(Me.LabProc, resources.GetString("LabProc.ToolTip"))
        '
        'FDim
        '
        Me.FDim.BackColor = System.Drawing.Color.DimGray
        Me.FDim.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.FDim, "FDim")
        Me.FDim.ForeColor = System.Drawing.Color.White
        Me.FDim.Name = "FDim"
        Me.FDim.ReadOnly = True
        Me.FDim.TabStop = False
        Me.ToolTip1.SetToolTip(Me.FDim, resources.GetString("FDim.ToolTip"))
        '
        'DelLeft
        '
        Me.DelLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.DelLeft.ForeColor = System.Drawing.Color.GreenYellow
        resources.ApplyResources(Me.DelLeft, "DelLeft")
        Me.DelLeft.Name = "DelLeft"
        Me.DelLeft.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ToolTip1.SetToolTip(Me.DelLeft, resources.GetString("DelLeft.ToolTip"))
        '
        'DelRight
        '
        Me.DelRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.DelRight.ForeColor = System.Drawing.Color.GreenYellow
        resources.ApplyResources(Me.DelRight, "DelRight")
        Me.DelRight.Name = "DelRight"
        Me.DelRight.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ToolTip1.SetToolTip(Me.DelRight, resources.GetString("DelRight.ToolTip"))
        '
        'LOnOff
        '
        Me.LOnOff.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.LOnOff, "LOnOff")
        Me.LOnOff.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.LOnOff.FlatAppearance.BorderSize = 0
        Me.LOnOff.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.LOnOff.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.LOnOff.ForeColor = System.Drawing.Color.Transparent
        Me.LOnOff.Name = "LOnOff"
        Me.ToolTip1.SetToolTip(Me.LOnOff, resources.GetString("LOnOff.ToolTip"))
        Me.LOnOff.UseVisualStyleBackColor = False
        '
        'ROnOff
        '
        Me.ROnOff.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.ROnOff, "ROnOff")
        Me.ROnOff.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.ROnOff.FlatAppearance.BorderSize = 0
        Me.ROnOff.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ROnOff.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ROnOff.ForeColor = System.Drawing.Color.Transparent
        Me.ROnOff.Name = "ROnOff"
        Me.ToolTip1.SetToolTip(Me.ROnOff, resources.GetString("ROnOff.ToolTip"))
        Me.ROnOff.UseVisualStyleBackColor = False
        '
        'RecPosition2
        '
        Me.RecPosition2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.RecPosition2, "RecPosition2")
        Me.RecPosition2.BarInnerColor = System.Drawing.Color.Yellow
        Me.RecPosition2.BarOuterColor = System.Drawing.Color.GreenYellow
        Me.RecPosition2.BarPenColor = System.Drawing.Color.Gold
        Me.RecPosition2.BorderRoundRectSize = New System.Drawing.Size(1, 1)
        Me.RecPosition2.ColorSchema = MB.Controls.ColorSlider.ColorSchemas.PerlGold
        Me.RecPosition2.ElapsedInnerColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.RecPosition2.ElapsedOuterColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.RecPosition2.ForeColor = System.Drawing.Color.Gray
        Me.RecPosition2.LargeChange = CType(5, UInteger)
        Me.RecPosition2.Maximum = 10
        Me.RecPosition2.Name = "RecPosition2"
        Me.RecPosition2.SmallChange = CType(1, UInteger)
        Me.RecPosition2.TabStop = False
        Me.RecPosition2.ThumbInnerColor = System.Drawing.Color.DimGray
        Me.RecPosition2.ThumbOuterColor = System.Drawing.Color.Gray
        Me.RecPosition2.ThumbPenColor = System.Drawing.Color.Black
        Me.RecPosition2.ThumbRoundRectSize = New System.Drawing.Size(1, 1)
        Me.RecPosition2.ThumbSize = 10
        Me.ToolTip1.SetToolTip(Me.RecPosition2, resources.GetString("RecPosition2.ToolTip"))
        Me.RecPosition2.Value = 0
        '
        'LabEnc
        '
        Me.LabEnc.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.LabEnc, "LabEnc")
        Me.LabEnc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabEnc.Name = "LabEnc"
        Me.LabEnc.TabStop = False
        Me.ToolTip1.SetToolTip(Me.LabEnc, resources.GetString("LabEnc.ToolTip"))
        '
        'PlessVolume
        '
        Me.PlessVolume.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.PlessVolume, "PlessVolume")
        Me.PlessVolume.Name = "PlessVolume"
        Me.PlessVolume.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PlessVolume, resources.GetString("PlessVolume.ToolTip"))
        '
        'Daempf3
        '
        Me.Daempf3.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.Daempf3, "Daempf3")
        Me.Daempf3.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Daempf3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Daempf3.ForeColor = System.Drawing.Color.Transparent
        Me.Daempf3.Name = "Daempf3"
        Me.ToolTip1.SetToolTip(Me.Daempf3, resources.GetString("Daempf3.ToolTip"))
        Me.Daempf3.UseVisualStyleBackColor = False
        '
        'Daempf2
        '
        Me.Daempf2.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.Daempf2, "Daempf2")
        Me.Daempf2.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Daempf2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Daempf2.ForeColor = System.Drawing.Color.Transparent
        Me.Daempf2.Name = "Daempf2"
        Me.ToolTip1.SetToolTip(Me.Daempf2, resources.GetString("Daempf2.ToolTip"))
        Me.Daempf2.UseVisualStyleBackColor = False
        '
        'TPB1
        '
        Me.TPB1.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TPB1, "TPB1")
        Me.TPB1.Name = "TPB1"
        Me.TPB1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TPB1, resources.GetString("TPB1.ToolTip"))
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.PictureBox8, "PictureBox8")
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox8, resources.GetString("PictureBox8.ToolTip"))
        '
        'LBschoen
        '
        Me.LBschoen.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.LBschoen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBschoen.ContextMenuStrip = Me.ActionCM
        resources.ApplyResources(Me.LBschoen, "LBschoen")
        Me.LBschoen.ForeColor = System.Drawing.Color.White
        Me.LBschoen.FormattingEnabled = True
        Me.LBschoen.Name = "LBschoen"
        Me.LBschoen.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ToolTip1.SetToolTip(Me.LBschoen, resources.GetString("LBschoen.ToolTip"))
        '
        'SysFlist
        '
        Me.SysFlist.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.SysFlist, "SysFlist")
        Me.SysFlist.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.SysFlist.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.SysFlist.ForeColor = System.Drawing.Color.Transparent
        Me.SysFlist.Name = "SysFlist"
        Me.ToolTip1.SetToolTip(Me.SysFlist, resources.GetString("SysFlist.ToolTip"))
        Me.SysFlist.UseVisualStyleBackColor = False
        '
        'MyFavList
        '
        Me.MyFavList.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.MyFavList, "MyFavList")
        Me.MyFavList.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.MyFavList.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.MyFavList.ForeColor = System.Drawing.Color.Black
        Me.MyFavList.Name = "MyFavList"
        Me.ToolTip1.SetToolTip(Me.MyFavList, resources.GetString("MyFavList.ToolTip"))
        Me.MyFavList.UseVisualStyleBackColor = False
        '
        'LastNR
        '
        Me.LastNR.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.LastNR, "LastNR")
        Me.LastNR.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.LastNR.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.LastNR.ForeColor = System.Drawing.Color.Transparent
        Me.LastNR.Name = "LastNR"
        Me.ToolTip1.SetToolTip(Me.LastNR, resources.GetString("LastNR.ToolTip"))
        Me.LastNR.UseVisualStyleBackColor = False
        '
        'Keyw
        '
        Me.Keyw.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Keyw, "Keyw")
        Me.Keyw.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Keyw.FlatAppearance.BorderSize = 2
        Me.Keyw.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Keyw.ForeColor = System.Drawing.Color.Transparent
        Me.Keyw.Name = "Keyw"
        Me.ToolTip1.SetToolTip(Me.Keyw, resources.GetString("Keyw.ToolTip"))
        Me.Keyw.UseVisualStyleBackColor = False
        '
        'MoreUser
        '
        Me.MoreUser.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.MoreUser.DropDownHeight = 362
        Me.MoreUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.MoreUser, "MoreUser")
        Me.MoreUser.ForeColor = System.Drawing.Color.White
        Me.MoreUser.FormattingEnabled = True
        Me.MoreUser.Name = "MoreUser"
        Me.ToolTip1.SetToolTip(Me.MoreUser, resources.GetString("MoreUser.ToolTip"))
        '
        'ExitRecorder
        '
        Me.ExitRecorder.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.ExitRecorder, "ExitRecorder")
        Me.ExitRecorder.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.ExitRecorder.FlatAppearance.BorderSize = 0
        Me.ExitRecorder.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ExitRecorder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ExitRecorder.ForeColor = System.Drawing.Color.Transparent
        Me.ExitRecorder.Name = "ExitRecorder"
        Me.ToolTip1.SetToolTip(Me.ExitRecorder, resources.GetString("ExitRecorder.ToolTip"))
        Me.ExitRecorder.UseVisualStyleBackColor = False
        '
        'MaxVol
        '
        Me.MaxVol.BackColor = System.Drawing.Color.Transparent
        Me.MaxVol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MaxVol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.MaxVol, "MaxVol")
        Me.MaxVol.ForeColor = System.Drawing.Color.White
        Me.MaxVol.Name = "MaxVol"
        Me.ToolTip1.SetToolTip(Me.MaxVol, resources.GetString("MaxVol.ToolTip"))
        '
        'PictureBox12
        '
        Me.PictureBox12.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        resources.ApplyResources(Me.PictureBox12, "PictureBox12")
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox12, resources.GetString("PictureBox12.ToolTip"))
        '
        'SetmyVol
        '
        Me.SetmyVol.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.SetmyVol, "SetmyVol")
        Me.SetmyVol.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.SetmyVol.FlatAppearance.BorderSize = 0
        Me.SetmyVol.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.SetmyVol.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.SetmyVol.ForeColor = System.Drawing.Color.Transparent
        Me.SetmyVol.Name = "SetmyVol"
        Me.ToolTip1.SetToolTip(Me.SetmyVol, resources.GetString("SetmyVol.ToolTip"))
        Me.SetmyVol.UseVisualStyleBackColor = False
        '
        'myVol
        '
        Me.myVol.BackColor = System.Drawing.Color.Transparent
        Me.myVol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myVol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.myVol, "myVol")
        Me.myVol.ForeColor = System.Drawing.Color.White
        Me.myVol.Name = "myVol"
        Me.ToolTip1.SetToolTip(Me.myVol, resources.GetString("myVol.ToolTip"))
        '
        'VPB2
        '
        Me.VPB2.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.VPB2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.VPB2, "VPB2")
        Me.VPB2.Name = "VPB2"
        Me.VPB2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.VPB2, resources.GetString("VPB2.ToolTip"))
        '
        'VPB3
        '
        Me.VPB3.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.VPB3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.VPB3, "VPB3")
        Me.VPB3.Name = "VPB3"
        Me.VPB3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.VPB3, resources.GetString("VPB3.ToolTip"))
        '
        'Counterbox
        '
        Me.Counterbox.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        resources.ApplyResources(Me.Counterbox, "Counterbox")
        Me.Counterbox.Name = "Counterbox"
        Me.Counterbox.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Counterbox, resources.GetString("Counterbox.ToolTip"))
        '
        'BeepButt
        '
        Me.BeepButt.BackColor = System.Drawing.Color.Transparent
        Me.BeepButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.BeepButt, "BeepButt")
        Me.BeepButt.ForeColor = System.Drawing.Color.White
        Me.BeepButt.Name = "BeepButt"
        Me.ToolTip1.SetToolTip(Me.BeepButt, resources.GetString("BeepButt.ToolTip"))
        '
        'PlessCDR
        '
        Me.PlessCDR.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.PlessCDR, "PlessCDR")
        Me.PlessCDR.Name = "PlessCDR"
        Me.PlessCDR.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PlessCDR, resources.GetString("PlessCDR.ToolTip"))
        '
        'LabMinDur2
        '
        Me.LabMinDur2.BackColor = System.Drawing.Color.Transparent
        Me.LabMinDur2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.LabMinDur2, "LabMinDur2")
        Me.LabMinDur2.ForeColor = System.Drawing.Color.White
        Me.LabMinDur2.Name = "LabMinDur2"
        Me.ToolTip1.SetToolTip(Me.LabMinDur2, resources.GetString("LabMinDur2.ToolTip"))
        '
        'LabMaxDur2
        '
        Me.LabMaxDur2.BackColor = System.Drawing.Color.Transparent
        Me.LabMaxDur2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.LabMaxDur2, "LabMaxDur2")
        Me.LabMaxDur2.ForeColor = System.Drawing.Color.White
        Me.LabMaxDur2.Name = "LabMaxDur2"
        Me.ToolTip1.SetToolTip(Me.LabMaxDur2, resources.GetString("LabMaxDur2.ToolTip"))
        '
        'LabCNTup
        '
        Me.LabCNTup.BackColor = System.Drawing.Color.Transparent
        Me.LabCNTup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.LabCNTup, "LabCNTup")
        Me.LabCNTup.ForeColor = System.Drawing.Color.White
        Me.LabCNTup.Name = "LabCNTup"
        Me.ToolTip1.SetToolTip(Me.LabCNTup, resources.GetString("LabCNTup.ToolTip"))
        '
        'LabCNTdown
        '
        Me.LabCNTdown.BackColor = System.Drawing.Color.Transparent
        Me.LabCNTdown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.LabCNTdown, "LabCNTdown")
        Me.LabCNTdown.ForeColor = System.Drawing.Color.White
        Me.LabCNTdown.Name = "LabCNTdown"
        Me.ToolTip1.SetToolTip(Me.LabCNTdown, resources.GetString("LabCNTdown.ToolTip"))
        '
        'PlistCnt
        '
        Me.PlistCnt.BackColor = System.Drawing.Color.Transparent
        Me.PlistCnt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.PlistCnt, "PlistCnt")
        Me.PlistCnt.ForeColor = System.Drawing.Color.White
        Me.PlistCnt.Name = "PlistCnt"
        Me.ToolTip1.SetToolTip(Me.PlistCnt, resources.GetString("PlistCnt.ToolTip"))
        '
        'RecCNT
        '
        Me.RecCNT.BackColor = System.Drawing.Color.Transparent
        Me.RecCNT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RecCNT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.RecCNT, "RecCNT")
        Me.RecCNT.ForeColor = System.Drawing.Color.White
        Me.RecCNT.Name = "RecCNT"
        Me.ToolTip1.SetToolTip(Me.RecCNT, resources.GetString("RecCNT.ToolTip"))
        '
        'DateLab
        '
        Me.DateLab.BackColor = System.Drawing.Color.Transparent
        Me.DateLab.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.DateLab, "DateLab")
        Me.DateLab.ForeColor = System.Drawing.Color.White
        Me.DateLab.Name = "DateLab"
        Me.ToolTip1.SetToolTip(Me.DateLab, resources.GetString("DateLab.ToolTip"))
        '
        'SlMemory
        '
        Me.SlMemory.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.SlMemory, "SlMemory")
        Me.SlMemory.Name = "SlMemory"
        Me.SlMemory.TabStop = False
        Me.ToolTip1.SetToolTip(Me.SlMemory, resources.GetString("SlMemory.ToolTip"))
        '
        'LabCaller
        '
        Me.LabCaller.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.LabCaller, "LabCaller")
        Me.LabCaller.ForeColor = System.Drawing.Color.White
        Me.LabCaller.Name = "LabCaller"
        Me.ToolTip1.SetToolTip(Me.LabCaller, resources.GetString("LabCaller.ToolTip"))
        '
        'LabCalled
        '
        Me.LabCalled.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.LabCalled, "LabCalled")
        Me.LabCalled.ForeColor = System.Drawing.Color.White
        Me.LabCalled.Name = "LabCalled"
        Me.ToolTip1.SetToolTip(Me.LabCalled, resources.GetString("LabCalled.ToolTip"))
        '
        'LabID
        '
        Me.LabID.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.LabID, "LabID")
        Me.LabID.ForeColor = System.Drawing.Color.White
        Me.LabID.Name = "LabID"
        Me.ToolTip1.SetToolTip(Me.LabID, resources.GetString("LabID.ToolTip"))
        '
        'LabTTA
        '
        Me.LabTTA.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.LabTTA, "LabTTA")
        Me.LabTTA.ForeColor = System.Drawing.Color.White
        Me.LabTTA.Name = "LabTTA"
        Me.ToolTip1.SetToolTip(Me.LabTTA, resources.GetString("LabTTA.ToolTip"))
        '
        'Richtpic
        '
        Me.Richtpic.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Richtpic, "Richtpic")
        Me.Richtpic.Name = "Richtpic"
        Me.Richtpic.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Richtpic, resources.GetString("Richtpic.ToolTip"))
        '
        'LabEintr
        '
        Me.LabEintr.BackColor = System.Drawing.Color.Transparent
        Me.LabEintr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.LabEintr, "LabEintr")
        Me.LabEintr.ForeColor = System.Drawing.Color.White
        Me.LabEintr.Name = "LabEintr"
        Me.ToolTip1.SetToolTip(Me.LabEintr, resources.GetString("LabEintr.ToolTip"))
        '
        'LabMark
        '
        Me.LabMark.BackColor = System.Drawing.Color.Transparent
        Me.LabMark.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.LabMark, "LabMark")
        Me.LabMark.ForeColor = System.Drawing.Color.White
        Me.LabMark.Name = "LabMark"
        Me.ToolTip1.SetToolTip(Me.LabMark, resources.GetString("LabMark.ToolTip"))
        '
        'ManiStatus
        '
        resources.ApplyResources(Me.ManiStatus, "ManiStatus")
        Me.ManiStatus.BackColor = System.Drawing.Color.Transparent
        Me.ManiStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ManiStatus.ForeColor = System.Drawing.Color.White
        Me.ManiStatus.Name = "ManiStatus"
        Me.ToolTip1.SetToolTip(Me.ManiStatus, resources.GetString("ManiStatus.ToolTip"))
        '
        'Looping1
        '
        Me.Looping1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Looping1, "Looping1")
        Me.Looping1.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Looping1.FlatAppearance.BorderSize = 0
        Me.Looping1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Looping1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Looping1.ForeColor = System.Drawing.Color.Transparent
        Me.Looping1.Name = "Looping1"
        Me.ToolTip1.SetToolTip(Me.Looping1, resources.GetString("Looping1.ToolTip"))
        Me.Looping1.UseVisualStyleBackColor = False
        '
        'SSysFlist
        '
        Me.SSysFlist.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.SSysFlist, "SSysFlist")
        Me.SSysFlist.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.SSysFlist.FlatAppearance.BorderSize = 0
        Me.SSysFlist.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.SSysFlist.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.SSysFlist.ForeColor = System.Drawing.Color.Transparent
        Me.SSysFlist.Name = "SSysFlist"
        Me.ToolTip1.SetToolTip(Me.SSysFlist, resources.GetString("SSysFlist.ToolTip"))
        Me.SSysFlist.UseVisualStyleBackColor = False
        '
        'SMyFavList
        '
        Me.SMyFavList.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.SMyFavList, "SMyFavList")
        Me.SMyFavList.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.SMyFavList.FlatAppearance.BorderSize = 0
        Me.SMyFavList.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.SMyFavList.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.SMyFavList.ForeColor = System.Drawing.Color.Black
        Me.SMyFavList.Name = "SMyFavList"
        Me.ToolTip1.SetToolTip(Me.SMyFavList, resources.GetString("SMyFavList.ToolTip"))
        Me.SMyFavList.UseVisualStyleBackColor = False
        '
        'Export
        '
        Me.Export.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Export, "Export")
        Me.Export.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Export.FlatAppearance.BorderSize = 0
        Me.Export.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Export.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Export.ForeColor = System.Drawing.Color.Transparent
        Me.Export.Name = "Export"
        Me.ToolTip1.SetToolTip(Me.Export, resources.GetString("Export.ToolTip"))
        Me.Export.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button1.FlatAppearance.BorderSize = 2
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Name = "Button1"
        Me.ToolTip1.SetToolTip(Me.Button1, resources.GetString("Button1.ToolTip"))
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button2.FlatAppearance.BorderSize = 2
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Name = "Button2"
        Me.ToolTip1.SetToolTip(Me.Button2, resources.GetString("Button2.ToolTip"))
        Me.Button2.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.DimGray
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.ForeColor = System.Drawing.Color.White
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox1, resources.GetString("TextBox1.ToolTip"))
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.DimGray
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.ForeColor = System.Drawing.Color.White
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox2, resources.GetString("TextBox2.ToolTip"))
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.DimGray
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.ForeColor = System.Drawing.Color.White
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox3, resources.GetString("TextBox3.ToolTip"))
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.DimGray
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.ForeColor = System.Drawing.Color.White
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox4, resources.GetString("TextBox4.ToolTip"))
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button3.FlatAppearance.BorderSize = 2
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Name = "Button3"
        Me.ToolTip1.SetToolTip(Me.Button3, resources.GetString("Button3.ToolTip"))
        Me.Button3.UseVisualStyleBackColor = False
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.DimGray
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.ForeColor = System.Drawing.Color.White
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox5, resources.GetString("TextBox5.ToolTip"))
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button4.FlatAppearance.BorderSize = 2
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Name = "Button4"
        Me.ToolTip1.SetToolTip(Me.Button4, resources.GetString("Button4.ToolTip"))
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button5.FlatAppearance.BorderSize = 2
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Name = "Button5"
        Me.ToolTip1.SetToolTip(Me.Button5, resources.GetString("Button5.ToolTip"))
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button6.FlatAppearance.BorderSize = 2
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Name = "Button6"
        Me.ToolTip1.SetToolTip(Me.Button6, resources.GetString("Button6.ToolTip"))
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button7.FlatAppearance.BorderSize = 2
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.Name = "Button7"
        Me.ToolTip1.SetToolTip(Me.Button7, resources.GetString("Button7.ToolTip"))
        Me.Button7.UseVisualStyleBackColor = False
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.DimGray
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.ForeColor = System.Drawing.Color.White
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox6, resources.GetString("TextBox6.ToolTip"))
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.DimGray
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.ForeColor = System.Drawing.Color.White
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox7, resources.GetString("TextBox7.ToolTip"))
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button8.FlatAppearance.BorderSize = 2
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.Name = "Button8"
        Me.ToolTip1.SetToolTip(Me.Button8, resources.GetString("Button8.ToolTip"))
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button9.FlatAppearance.BorderSize = 2
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Name = "Button9"
        Me.ToolTip1.SetToolTip(Me.Button9, resources.GetString("Button9.ToolTip"))
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button10, "Button10")
        Me.Button10.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button10.FlatAppearance.BorderSize = 2
        Me.Button10.ForeColor = System.Drawing.Color.White
        Me.Button10.Name = "Button10"
        Me.ToolTip1.SetToolTip(Me.Button10, resources.GetString("Button10.ToolTip"))
        Me.Button10.UseVisualStyleBackColor = False
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.DimGray
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.ForeColor = System.Drawing.Color.White
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox8, resources.GetString("TextBox8.ToolTip"))
        '
        'DateHeader
        '
        Me.DateHeader.BackColor = System.Drawing.Color.Transparent
        Me.DateHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DateHeader.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.DateHeader, "DateHeader")
        Me.DateHeader.ForeColor = System.Drawing.Color.White
        Me.DateHeader.Name = "DateHeader"
        Me.ToolTip1.SetToolTip(Me.DateHeader, resources.GetString("DateHeader.ToolTip"))
        '
        'ButFS1
        '
        Me.ButFS1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.ButFS1, "ButFS1")
        Me.ButFS1.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.ButFS1.FlatAppearance.BorderSize = 0
        Me.ButFS1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButFS1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButFS1.ForeColor = System.Drawing.Color.Transparent
        Me.ButFS1.Name = "ButFS1"
        Me.ToolTip1.SetToolTip(Me.ButFS1, resources.GetString("ButFS1.ToolTip"))
        Me.ButFS1.UseVisualStyleBackColor = False
        '
        'Normlist
        '
        Me.Normlist.BackColor = System.Drawing.Color.DimGray
        Me.Normlist.BackgroundImage = My.Resources.Resources.rufliste_aktiv
        resources.ApplyResources(Me.Normlist, "Normlist")
        Me.Normlist.ContextMenuStrip = Me.ConHelp
        Me.Normlist.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Normlist.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Normlist.ForeColor = System.Drawing.Color.Transparent
        Me.Normlist.Name = "Normlist"
        Me.ToolTip1.SetToolTip(Me.Normlist, resources.GetString("Normlist.ToolTip"))
        Me.Normlist.UseVisualStyleBackColor = False
        '
        'ConHelp
        '
        Me.ConHelp.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ConHelp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Help, Me.ToolStripSeparator1, Me.About})
        Me.ConHelp.Name = "ConHelp"
        resources.ApplyResources(Me.ConHelp, "ConHelp")
        '
        'Help
        '
        resources.ApplyResources(Me.Help, "Help")
        Me.Help.Name = "Help"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'About
        '
        resources.ApplyResources(Me.About, "About")
        Me.About.Name = "About"
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button11, "Button11")
        Me.Button11.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button11.FlatAppearance.BorderSize = 2
        Me.Button11.ForeColor = System.Drawing.Color.White
        Me.Button11.Name = "Button11"
        Me.ToolTip1.SetToolTip(Me.Button11, resources.GetString("Button11.ToolTip"))
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button12, "Button12")
        Me.Button12.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button12.FlatAppearance.BorderSize = 2
        Me.Button12.ForeColor = System.Drawing.Color.White
        Me.Button12.Name = "Button12"
        Me.ToolTip1.SetToolTip(Me.Button12, resources.GetString("Button12.ToolTip"))
        Me.Button12.UseVisualStyleBackColor = False
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.DimGray
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.ForeColor = System.Drawing.Color.White
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox9, resources.GetString("TextBox9.ToolTip"))
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.DimGray
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox10, "TextBox10")
        Me.TextBox10.ForeColor = System.Drawing.Color.White
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox10, resources.GetString("TextBox10.ToolTip"))
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.Color.DimGray
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox11, "TextBox11")
        Me.TextBox11.ForeColor = System.Drawing.Color.White
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox11, resources.GetString("TextBox11.ToolTip"))
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.Color.DimGray
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox12, "TextBox12")
        Me.TextBox12.ForeColor = System.Drawing.Color.White
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox12, resources.GetString("TextBox12.ToolTip"))
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button13, "Button13")
        Me.Button13.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button13.FlatAppearance.BorderSize = 2
        Me.Button13.ForeColor = System.Drawing.Color.White
        Me.Button13.Name = "Button13"
        Me.ToolTip1.SetToolTip(Me.Button13, resources.GetString("Button13.ToolTip"))
        Me.Button13.UseVisualStyleBackColor = False
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.Color.DimGray
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox13, "TextBox13")
        Me.TextBox13.ForeColor = System.Drawing.Color.White
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox13, resources.GetString("TextBox13.ToolTip"))
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button14, "Button14")
        Me.Button14.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button14.FlatAppearance.BorderSize = 2
        Me.Button14.ForeColor = System.Drawing.Color.White
        Me.Button14.Name = "Button14"
        Me.ToolTip1.SetToolTip(Me.Button14, resources.GetString("Button14.ToolTip"))
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button15, "Button15")
        Me.Button15.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button15.FlatAppearance.BorderSize = 2
        Me.Button15.ForeColor = System.Drawing.Color.White
        Me.Button15.Name = "Button15"
        Me.ToolTip1.SetToolTip(Me.Button15, resources.GetString("Button15.ToolTip"))
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button16, "Button16")
        Me.Button16.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button16.FlatAppearance.BorderSize = 2
        Me.Button16.ForeColor = System.Drawing.Color.White
        Me.Button16.Name = "Button16"
        Me.ToolTip1.SetToolTip(Me.Button16, resources.GetString("Button16.ToolTip"))
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button17, "Button17")
        Me.Button17.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button17.FlatAppearance.BorderSize = 2
        Me.Button17.ForeColor = System.Drawing.Color.White
        Me.Button17.Name = "Button17"
        Me.ToolTip1.SetToolTip(Me.Button17, resources.GetString("Button17.ToolTip"))
        Me.Button17.UseVisualStyleBackColor = False
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.Color.DimGray
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox14, "TextBox14")
        Me.TextBox14.ForeColor = System.Drawing.Color.White
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.ReadOnly = True
        Me.TextBox14.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox14, resources.GetString("TextBox14.ToolTip"))
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.Color.DimGray
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox15, "TextBox15")
        Me.TextBox15.ForeColor = System.Drawing.Color.White
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.ReadOnly = True
        Me.TextBox15.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox15, resources.GetString("TextBox15.ToolTip"))
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button18, "Button18")
        Me.Button18.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button18.FlatAppearance.BorderSize = 2
        Me.Button18.ForeColor = System.Drawing.Color.White
        Me.Button18.Name = "Button18"
        Me.ToolTip1.SetToolTip(Me.Button18, resources.GetString("Button18.ToolTip"))
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button19, "Button19")
        Me.Button19.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button19.FlatAppearance.BorderSize = 2
        Me.Button19.ForeColor = System.Drawing.Color.White
        Me.Button19.Name = "Button19"
        Me.ToolTip1.SetToolTip(Me.Button19, resources.GetString("Button19.ToolTip"))
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button20, "Button20")
        Me.Button20.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button20.FlatAppearance.BorderSize = 2
        Me.Button20.ForeColor = System.Drawing.Color.White
        Me.Button20.Name = "Button20"
        Me.ToolTip1.SetToolTip(Me.Button20, resources.GetString("Button20.ToolTip"))
        Me.Button20.UseVisualStyleBackColor = False
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.Color.DimGray
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox16, "TextBox16")
        Me.TextBox16.ForeColor = System.Drawing.Color.White
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.ReadOnly = True
        Me.TextBox16.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox16, resources.GetString("TextBox16.ToolTip"))
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button21, "Button21")
        Me.Button21.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button21.FlatAppearance.BorderSize = 2
        Me.Button21.ForeColor = System.Drawing.Color.White
        Me.Button21.Name = "Button21"
        Me.ToolTip1.SetToolTip(Me.Button21, resources.GetString("Button21.ToolTip"))
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button22, "Button22")
        Me.Button22.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button22.FlatAppearance.BorderSize = 2
        Me.Button22.ForeColor = System.Drawing.Color.White
        Me.Button22.Name = "Button22"
        Me.ToolTip1.SetToolTip(Me.Button22, resources.GetString("Button22.ToolTip"))
        Me.Button22.UseVisualStyleBackColor = False
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.Color.DimGray
        Me.TextBox17.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox17, "TextBox17")
        Me.TextBox17.ForeColor = System.Drawing.Color.White
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.ReadOnly = True
        Me.TextBox17.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox17, resources.GetString("TextBox17.ToolTip"))
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.Color.DimGray
        Me.TextBox18.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox18, "TextBox18")
        Me.TextBox18.ForeColor = System.Drawing.Color.White
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.ReadOnly = True
        Me.TextBox18.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox18, resources.GetString("TextBox18.ToolTip"))
        '
        'TextBox19
        '
        Me.TextBox19.BackColor = System.Drawing.Color.DimGray
        Me.TextBox19.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox19, "TextBox19")
        Me.TextBox19.ForeColor = System.Drawing.Color.White
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.ReadOnly = True
        Me.TextBox19.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox19, resources.GetString("TextBox19.ToolTip"))
        '
        'TextBox20
        '
        Me.TextBox20.BackColor = System.Drawing.Color.DimGray
        Me.TextBox20.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox20, "TextBox20")
        Me.TextBox20.ForeColor = System.Drawing.Color.White
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.ReadOnly = True
        Me.TextBox20.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox20, resources.GetString("TextBox20.ToolTip"))
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button23, "Button23")
        Me.Button23.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button23.FlatAppearance.BorderSize = 2
        Me.Button23.ForeColor = System.Drawing.Color.White
        Me.Button23.Name = "Button23"
        Me.ToolTip1.SetToolTip(Me.Button23, resources.GetString("Button23.ToolTip"))
        Me.Button23.UseVisualStyleBackColor = False
        '
        'TextBox21
        '
        Me.TextBox21.BackColor = System.Drawing.Color.DimGray
        Me.TextBox21.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox21, "TextBox21")
        Me.TextBox21.ForeColor = System.Drawing.Color.White
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.ReadOnly = True
        Me.TextBox21.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox21, resources.GetString("TextBox21.ToolTip"))
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button24, "Button24")
        Me.Button24.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button24.FlatAppearance.BorderSize = 2
        Me.Button24.ForeColor = System.Drawing.Color.White
        Me.Button24.Name = "Button24"
        Me.ToolTip1.SetToolTip(Me.Button24, resources.GetString("Button24.ToolTip"))
        Me.Button24.UseVisualStyleBackColor = False
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button25, "Button25")
        Me.Button25.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button25.FlatAppearance.BorderSize = 2
        Me.Button25.ForeColor = System.Drawing.Color.White
        Me.Button25.Name = "Button25"
        Me.ToolTip1.SetToolTip(Me.Button25, resources.GetString("Button25.ToolTip"))
        Me.Button25.UseVisualStyleBackColor = False
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button26, "Button26")
        Me.Button26.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button26.FlatAppearance.BorderSize = 2
        Me.Button26.ForeColor = System.Drawing.Color.White
        Me.Button26.Name = "Button26"
        Me.ToolTip1.SetToolTip(Me.Button26, resources.GetString("Button26.ToolTip"))
        Me.Button26.UseVisualStyleBackColor = False
        '
        'Button27
        '
        Me.Button27.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button27, "Button27")
        Me.Button27.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button27.FlatAppearance.BorderSize = 2
        Me.Button27.ForeColor = System.Drawing.Color.White
        Me.Button27.Name = "Button27"
        Me.ToolTip1.SetToolTip(Me.Button27, resources.GetString("Button27.ToolTip"))
        Me.Button27.UseVisualStyleBackColor = False
        '
        'TextBox22
        '
        Me.TextBox22.BackColor = System.Drawing.Color.DimGray
        Me.TextBox22.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox22, "TextBox22")
        Me.TextBox22.ForeColor = System.Drawing.Color.White
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.ReadOnly = True
        Me.TextBox22.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox22, resources.GetString("TextBox22.ToolTip"))
        '
        'TextBox23
        '
        Me.TextBox23.BackColor = System.Drawing.Color.DimGray
        Me.TextBox23.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox23, "TextBox23")
        Me.TextBox23.ForeColor = System.Drawing.Color.White
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.ReadOnly = True
        Me.TextBox23.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox23, resources.GetString("TextBox23.ToolTip"))
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button28, "Button28")
        Me.Button28.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button28.FlatAppearance.BorderSize = 2
        Me.Button28.ForeColor = System.Drawing.Color.White
        Me.Button28.Name = "Button28"
        Me.ToolTip1.SetToolTip(Me.Button28, resources.GetString("Button28.ToolTip"))
        Me.Button28.UseVisualStyleBackColor = False
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button29, "Button29")
        Me.Button29.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button29.FlatAppearance.BorderSize = 2
        Me.Button29.ForeColor = System.Drawing.Color.White
        Me.Button29.Name = "Button29"
        Me.ToolTip1.SetToolTip(Me.Button29, resources.GetString("Button29.ToolTip"))
        Me.Button29.UseVisualStyleBackColor = False
        '
        'Button30
        '
        Me.Button30.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button30, "Button30")
        Me.Button30.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.Button30.FlatAppearance.BorderSize = 2
        Me.Button30.ForeColor = System.Drawing.Color.White
        Me.Button30.Name = "Button30"
        Me.ToolTip1.SetToolTip(Me.Button30, resources.GetString("Button30.ToolTip"))
        Me.Button30.UseVisualStyleBackColor = False
        '
        'TextBox24
        '
        Me.TextBox24.BackColor = System.Drawing.Color.DimGray
        Me.TextBox24.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.TextBox24, "TextBox24")
        Me.TextBox24.ForeColor = System.Drawing.Color.White
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.ReadOnly = True
        Me.TextBox24.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBox24, resources.GetString("TextBox24.ToolTip"))
        '
        'CopyMyToSys
        '
        Me.CopyMyToSys.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.CopyMyToSys, "CopyMyToSys")
        Me.CopyMyToSys.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CopyMyToSys.FlatAppearance.BorderSize = 0
        Me.CopyMyToSys.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.CopyMyToSys.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.CopyMyToSys.ForeColor = System.Drawing.Color.Transparent
        Me.CopyMyToSys.Name = "CopyMyToSys"
        Me.ToolTip1.SetToolTip(Me.CopyMyToSys, resources.GetString("CopyMyToSys.ToolTip"))
        Me.CopyMyToSys.UseVisualStyleBackColor = False
        '
        'PanelSource
        '
        Me.PanelSource.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PanelSource, "PanelSource")
        Me.PanelSource.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSource.Controls.Add(Me.iQMLink)
        Me.PanelSource.Controls.Add(Me.Panel6)
        Me.PanelSource.Controls.Add(Me.Normlist)
        Me.PanelSource.Controls.Add(Me.LastNR)
        Me.PanelSource.Controls.Add(Me.Period)
        Me.PanelSource.Controls.Add(Me.SysFlist)
        Me.PanelSource.Controls.Add(Me.MyFavList)
        Me.PanelSource.Controls.Add(Me.Archiv)
        Me.PanelSource.Controls.Add(Me.S_Monat)
        Me.PanelSource.Name = "PanelSource"
        Me.ToolTip1.SetToolTip(Me.PanelSource, resources.GetString("PanelSource.ToolTip"))
        '
        'iQMLink
        '
        Me.iQMLink.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.iQMLink, "iQMLink")
        Me.iQMLink.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.iQMLink.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.iQMLink.ForeColor = System.Drawing.Color.Red
        Me.iQMLink.Name = "iQMLink"
        Me.ToolTip1.SetToolTip(Me.iQMLink, resources.GetString("iQMLink.ToolTip"))
        Me.iQMLink.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Controls.Add(Me.Button21)
        Me.Panel6.Controls.Add(Me.Button22)
        Me.Panel6.Controls.Add(Me.TextBox17)
        Me.Panel6.Controls.Add(Me.TextBox18)
        Me.Panel6.Controls.Add(Me.TextBox19)
        Me.Panel6.Controls.Add(Me.TextBox20)
        Me.Panel6.Controls.Add(Me.Button23)
        Me.Panel6.Controls.Add(Me.TextBox21)
        Me.Panel6.Controls.Add(Me.Button24)
        Me.Panel6.Controls.Add(Me.Button25)
        Me.Panel6.Controls.Add(Me.Button26)
        Me.Panel6.Controls.Add(Me.Button27)
        Me.Panel6.Controls.Add(Me.TextBox22)
        Me.Panel6.Controls.Add(Me.TextBox23)
        Me.Panel6.Controls.Add(Me.PictureBox34)
        Me.Panel6.Controls.Add(Me.PictureBox35)
        Me.Panel6.Controls.Add(Me.PictureBox37)
        Me.Panel6.Controls.Add(Me.PictureBox38)
        Me.Panel6.Controls.Add(Me.PictureBox39)
        Me.Panel6.Controls.Add(Me.PictureBox40)
        Me.Panel6.Controls.Add(Me.PictureBox41)
        Me.Panel6.Controls.Add(Me.PictureBox42)
        Me.Panel6.Controls.Add(Me.Button28)
        Me.Panel6.Controls.Add(Me.Button29)
        Me.Panel6.Controls.Add(Me.Button30)
        Me.Panel6.Controls.Add(Me.PictureBox43)
        Me.Panel6.Controls.Add(Me.PictureBox44)
        Me.Panel6.Controls.Add(Me.PictureBox45)
        Me.Panel6.Controls.Add(Me.PictureBox46)
        Me.Panel6.Controls.Add(Me.TextBox24)
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.Name = "Panel6"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        '
        'PictureBox34
        '
        Me.PictureBox34.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox34, "PictureBox34")
        Me.PictureBox34.Name = "PictureBox34"
        Me.PictureBox34.TabStop = False
        '
        'PictureBox35
        '
        Me.PictureBox35.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox35, "PictureBox35")
        Me.PictureBox35.Name = "PictureBox35"
        Me.PictureBox35.TabStop = False
        '
        'PictureBox37
        '
        Me.PictureBox37.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox37, "PictureBox37")
        Me.PictureBox37.Name = "PictureBox37"
        Me.PictureBox37.TabStop = False
        '
        'PictureBox38
        '
        Me.PictureBox38.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox38, "PictureBox38")
        Me.PictureBox38.Name = "PictureBox38"
        Me.PictureBox38.TabStop = False
        '
        'PictureBox39
        '
        Me.PictureBox39.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox39, "PictureBox39")
        Me.PictureBox39.Name = "PictureBox39"
        Me.PictureBox39.TabStop = False
        '
        'PictureBox40
        '
        Me.PictureBox40.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox40, "PictureBox40")
        Me.PictureBox40.Name = "PictureBox40"
        Me.PictureBox40.TabStop = False
        '
        'PictureBox41
        '
        Me.PictureBox41.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox41, "PictureBox41")
        Me.PictureBox41.Name = "PictureBox41"
        Me.PictureBox41.TabStop = False
        '
        'PictureBox42
        '
        Me.PictureBox42.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox42, "PictureBox42")
        Me.PictureBox42.Name = "PictureBox42"
        Me.PictureBox42.TabStop = False
        '
        'PictureBox43
        '
        Me.PictureBox43.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox43, "PictureBox43")
        Me.PictureBox43.Name = "PictureBox43"
        Me.PictureBox43.TabStop = False
        '
        'PictureBox44
        '
        Me.PictureBox44.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox44, "PictureBox44")
        Me.PictureBox44.Name = "PictureBox44"
        Me.PictureBox44.TabStop = False
        '
        'PictureBox45
        '
        Me.PictureBox45.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox45, "PictureBox45")
        Me.PictureBox45.Name = "PictureBox45"
        Me.PictureBox45.TabStop = False
        '
        'PictureBox46
        '
        Me.PictureBox46.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox46, "PictureBox46")
        Me.PictureBox46.Name = "PictureBox46"
        Me.PictureBox46.TabStop = False
        '
        'PanelFilter
        '
        Me.PanelFilter.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PanelFilter, "PanelFilter")
        Me.PanelFilter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelFilter.Controls.Add(Me.IOout)
        Me.PanelFilter.Controls.Add(Me.TANtext)
        Me.PanelFilter.Controls.Add(Me.IOin)
        Me.PanelFilter.Controls.Add(Me.StoreTAN)
        Me.PanelFilter.Controls.Add(Me.BFilter)
        Me.PanelFilter.Controls.Add(Me.AFilter)
        Me.PanelFilter.Controls.Add(Me.TagFilter)
        Me.PanelFilter.Controls.Add(Me.MoreUser)
        Me.PanelFilter.Name = "PanelFilter"
        Me.ToolTip1.SetToolTip(Me.PanelFilter, resources.GetString("PanelFilter.ToolTip"))
        '
        'IOout
        '
        Me.IOout.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.IOout, "IOout")
        Me.IOout.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.IOout.FlatAppearance.BorderSize = 0
        Me.IOout.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.IOout.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.IOout.ForeColor = System.Drawing.Color.Transparent
        Me.IOout.Name = "IOout"
        Me.ToolTip1.SetToolTip(Me.IOout, resources.GetString("IOout.ToolTip"))
        Me.IOout.UseVisualStyleBackColor = False
        '
        'TANtext
        '
        Me.TANtext.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.TANtext.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TANtext, "TANtext")
        Me.TANtext.ForeColor = System.Drawing.Color.White
        Me.TANtext.Name = "TANtext"
        Me.ToolTip1.SetToolTip(Me.TANtext, resources.GetString("TANtext.ToolTip"))
        '
        'IOin
        '
        Me.IOin.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.IOin, "IOin")
        Me.IOin.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.IOin.FlatAppearance.BorderSize = 0
        Me.IOin.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.IOin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.IOin.ForeColor = System.Drawing.Color.Transparent
        Me.IOin.Name = "IOin"
        Me.ToolTip1.SetToolTip(Me.IOin, resources.GetString("IOin.ToolTip"))
        Me.IOin.UseVisualStyleBackColor = False
        '
        'StoreTAN
        '
        Me.StoreTAN.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.StoreTAN, "StoreTAN")
        Me.StoreTAN.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.StoreTAN.FlatAppearance.BorderSize = 0
        Me.StoreTAN.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.StoreTAN.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.StoreTAN.ForeColor = System.Drawing.Color.Transparent
        Me.StoreTAN.Name = "StoreTAN"
        Me.ToolTip1.SetToolTip(Me.StoreTAN, resources.GetString("StoreTAN.ToolTip"))
        Me.StoreTAN.UseVisualStyleBackColor = False
        '
        'Nstoric
        '
        Me.Nstoric.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.Nstoric.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.Nstoric, "Nstoric")
        Me.Nstoric.ForeColor = System.Drawing.Color.White
        Me.Nstoric.Name = "Nstoric"
        Me.ToolTip1.SetToolTip(Me.Nstoric, resources.GetString("Nstoric.ToolTip"))
        '
        'Nminus
        '
        Me.Nminus.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.Nminus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.Nminus, "Nminus")
        Me.Nminus.ForeColor = System.Drawing.Color.White
        Me.Nminus.Name = "Nminus"
        Me.ToolTip1.SetToolTip(Me.Nminus, resources.GetString("Nminus.ToolTip"))
        '
        'NPlus
        '
        Me.NPlus.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.NPlus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.NPlus, "NPlus")
        Me.NPlus.ForeColor = System.Drawing.Color.White
        Me.NPlus.Name = "NPlus"
        Me.ToolTip1.SetToolTip(Me.NPlus, resources.GetString("NPlus.ToolTip"))
        '
        'Aussrec
        '
        Me.Aussrec.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Aussrec, "Aussrec")
        Me.Aussrec.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Aussrec.FlatAppearance.BorderSize = 0
        Me.Aussrec.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Aussrec.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Aussrec.ForeColor = System.Drawing.Color.Transparent
        Me.Aussrec.Name = "Aussrec"
        Me.ToolTip1.SetToolTip(Me.Aussrec, resources.GetString("Aussrec.ToolTip"))
        Me.Aussrec.UseVisualStyleBackColor = False
        '
        'Ausspin2
        '
        Me.Ausspin2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Ausspin2, "Ausspin2")
        Me.Ausspin2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Ausspin2.FlatAppearance.BorderSize = 0
        Me.Ausspin2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Ausspin2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Ausspin2.ForeColor = System.Drawing.Color.Transparent
        Me.Ausspin2.Name = "Ausspin2"
        Me.ToolTip1.SetToolTip(Me.Ausspin2, resources.GetString("Ausspin2.ToolTip"))
        Me.Ausspin2.UseVisualStyleBackColor = False
        '
        'Auss1A
        '
        Me.Auss1A.BackColor = System.Drawing.Color.Transparent
        Me.Auss1A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Auss1A.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.Auss1A, "Auss1A")
        Me.Auss1A.ForeColor = System.Drawing.Color.White
        Me.Auss1A.Name = "Auss1A"
        Me.ToolTip1.SetToolTip(Me.Auss1A, resources.GetString("Auss1A.ToolTip"))
        '
        'Auss1B
        '
        Me.Auss1B.BackColor = System.Drawing.Color.Transparent
        Me.Auss1B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Auss1B.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.Auss1B, "Auss1B")
        Me.Auss1B.ForeColor = System.Drawing.Color.White
        Me.Auss1B.Name = "Auss1B"
        Me.ToolTip1.SetToolTip(Me.Auss1B, resources.GetString("Auss1B.ToolTip"))
        '
        'Auss2A
        '
        Me.Auss2A.BackColor = System.Drawing.Color.Transparent
        Me.Auss2A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Auss2A.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.Auss2A, "Auss2A")
        Me.Auss2A.ForeColor = System.Drawing.Color.White
        Me.Auss2A.Name = "Auss2A"
        Me.ToolTip1.SetToolTip(Me.Auss2A, resources.GetString("Auss2A.ToolTip"))
        '
        'Auss3A
        '
        Me.Auss3A.BackColor = System.Drawing.Color.Transparent
        Me.Auss3A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Auss3A.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.Auss3A, "Auss3A")
        Me.Auss3A.ForeColor = System.Drawing.Color.White
        Me.Auss3A.Name = "Auss3A"
        Me.ToolTip1.SetToolTip(Me.Auss3A, resources.GetString("Auss3A.ToolTip"))
        '
        'Auss4A
        '
        Me.Auss4A.BackColor = System.Drawing.Color.Transparent
        Me.Auss4A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Auss4A.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.Auss4A, "Auss4A")
        Me.Auss4A.ForeColor = System.Drawing.Color.White
        Me.Auss4A.Name = "Auss4A"
        Me.ToolTip1.SetToolTip(Me.Auss4A, resources.GetString("Auss4A.ToolTip"))
        '
        'Auss2B
        '
        Me.Auss2B.BackColor = System.Drawing.Color.Transparent
        Me.Auss2B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Auss2B.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.Auss2B, "Auss2B")
        Me.Auss2B.ForeColor = System.Drawing.Color.White
        Me.Auss2B.Name = "Auss2B"
        Me.ToolTip1.SetToolTip(Me.Auss2B, resources.GetString("Auss2B.ToolTip"))
        '
        'Auss3B
        '
        Me.Auss3B.BackColor = System.Drawing.Color.Transparent
        Me.Auss3B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Auss3B.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.Auss3B, "Auss3B")
        Me.Auss3B.ForeColor = System.Drawing.Color.White
        Me.Auss3B.Name = "Auss3B"
        Me.ToolTip1.SetToolTip(Me.Auss3B, resources.GetString("Auss3B.ToolTip"))
        '
        'Auss4B
        '
        Me.Auss4B.BackColor = System.Drawing.Color.Transparent
        Me.Auss4B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Auss4B.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.Auss4B, "Auss4B")
        Me.Auss4B.ForeColor = System.Drawing.Color.White
        Me.Auss4B.Name = "Auss4B"
        Me.ToolTip1.SetToolTip(Me.Auss4B, resources.GetString("Auss4B.ToolTip"))
        '
        'NAussLoop
        '
        Me.NAussLoop.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.NAussLoop, "NAussLoop")
        Me.NAussLoop.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.NAussLoop.ForeColor = System.Drawing.Color.White
        Me.NAussLoop.Name = "NAussLoop"
        Me.ToolTip1.SetToolTip(Me.NAussLoop, resources.GetString("NAussLoop.ToolTip"))
        Me.NAussLoop.UseVisualStyleBackColor = False
        '
        'MP3Butt
        '
        Me.MP3Butt.BackColor = System.Drawing.Color.Transparent
        Me.MP3Butt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MP3Butt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.MP3Butt, "MP3Butt")
        Me.MP3Butt.ForeColor = System.Drawing.Color.White
        Me.MP3Butt.Name = "MP3Butt"
        Me.ToolTip1.SetToolTip(Me.MP3Butt, resources.GetString("MP3Butt.ToolTip"))
        '
        'SRVtry
        '
        Me.SRVtry.BackColor = System.Drawing.Color.Red
        Me.SRVtry.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SRVtry.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.SRVtry, "SRVtry")
        Me.SRVtry.ForeColor = System.Drawing.Color.White
        Me.SRVtry.Name = "SRVtry"
        Me.ToolTip1.SetToolTip(Me.SRVtry, resources.GetString("SRVtry.ToolTip"))
        '
        'RecSymb
        '
        Me.RecSymb.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.RecSymb, "RecSymb")
        Me.RecSymb.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.RecSymb.FlatAppearance.BorderSize = 0
        Me.RecSymb.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.RecSymb.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.RecSymb.ForeColor = System.Drawing.Color.Transparent
        Me.RecSymb.Name = "RecSymb"
        Me.ToolTip1.SetToolTip(Me.RecSymb, resources.GetString("RecSymb.ToolTip"))
        Me.RecSymb.UseVisualStyleBackColor = False
        '
        'ChinRec
        '
        Me.ChinRec.BackColor = System.Drawing.Color.Transparent
        Me.ChinRec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ChinRec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.ChinRec, "ChinRec")
        Me.ChinRec.ForeColor = System.Drawing.Color.White
        Me.ChinRec.Name = "ChinRec"
        Me.ToolTip1.SetToolTip(Me.ChinRec, resources.GetString("ChinRec.ToolTip"))
        '
        'ChinTent
        '
        Me.ChinTent.BackColor = System.Drawing.Color.Transparent
        Me.ChinTent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ChinTent.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.ChinTent, "ChinTent")
        Me.ChinTent.ForeColor = System.Drawing.Color.White
        Me.ChinTent.Name = "ChinTent"
        Me.ToolTip1.SetToolTip(Me.ChinTent, resources.GetString("ChinTent.ToolTip"))
        '
        'Button41
        '
        Me.Button41.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Button41, "Button41")
        Me.Button41.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button41.FlatAppearance.BorderSize = 0
        Me.Button41.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button41.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button41.ForeColor = System.Drawing.Color.Transparent
        Me.Button41.Name = "Button41"
        Me.ToolTip1.SetToolTip(Me.Button41, resources.GetString("Button41.ToolTip"))
        Me.Button41.UseVisualStyleBackColor = False
        '
        'EE
        '
        Me.EE.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.EE, "EE")
        Me.EE.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.EE.ForeColor = System.Drawing.Color.White
        Me.EE.Name = "EE"
        Me.ToolTip1.SetToolTip(Me.EE, resources.GetString("EE.ToolTip"))
        Me.EE.UseVisualStyleBackColor = False
        '
        'Frec
        '
        Me.Frec.BackColor = System.Drawing.Color.Transparent
        Me.Frec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Frec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.Frec, "Frec")
        Me.Frec.ForeColor = System.Drawing.Color.White
        Me.Frec.Name = "Frec"
        Me.ToolTip1.SetToolTip(Me.Frec, resources.GetString("Frec.ToolTip"))
        '
        'Heartbeat
        '
        Me.Heartbeat.BackColor = System.Drawing.Color.Transparent
        Me.Heartbeat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Heartbeat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.Heartbeat, "Heartbeat")
        Me.Heartbeat.ForeColor = System.Drawing.Color.White
        Me.Heartbeat.Name = "Heartbeat"
        Me.ToolTip1.SetToolTip(Me.Heartbeat, resources.GetString("Heartbeat.ToolTip"))
        '
        'FileAct
        '
        Me.FileAct.BackColor = System.Drawing.Color.Gray
        Me.FileAct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FileAct.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.FileAct, "FileAct")
        Me.FileAct.ForeColor = System.Drawing.Color.White
        Me.FileAct.Name = "FileAct"
        Me.ToolTip1.SetToolTip(Me.FileAct, resources.GetString("FileAct.ToolTip"))
        '
        'PcapButt
        '
        Me.PcapButt.BackColor = System.Drawing.Color.Transparent
        Me.PcapButt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PcapButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.PcapButt, "PcapButt")
        Me.PcapButt.ForeColor = System.Drawing.Color.White
        Me.PcapButt.Name = "PcapButt"
        Me.ToolTip1.SetToolTip(Me.PcapButt, resources.GetString("PcapButt.ToolTip"))
        '
        'WavButt
        '
        Me.WavButt.BackColor = System.Drawing.Color.Transparent
        Me.WavButt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WavButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.WavButt, "WavButt")
        Me.WavButt.ForeColor = System.Drawing.Color.White
        Me.WavButt.Name = "WavButt"
        Me.ToolTip1.SetToolTip(Me.WavButt, resources.GetString("WavButt.ToolTip"))
        '
        'LessDir
        '
        Me.LessDir.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.LessDir, "LessDir")
        Me.LessDir.Name = "LessDir"
        Me.LessDir.TabStop = False
        Me.ToolTip1.SetToolTip(Me.LessDir, resources.GetString("LessDir.ToolTip"))
        '
        'convertToWave
        '
        Me.convertToWave.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.convertToWave, "convertToWave")
        Me.convertToWave.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.convertToWave.FlatAppearance.BorderSize = 0
        Me.convertToWave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.convertToWave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.convertToWave.ForeColor = System.Drawing.Color.Transparent
        Me.convertToWave.Name = "convertToWave"
        Me.ToolTip1.SetToolTip(Me.convertToWave, resources.GetString("convertToWave.ToolTip"))
        Me.convertToWave.UseVisualStyleBackColor = False
        '
        'UpdateBut
        '
        Me.UpdateBut.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.UpdateBut, "UpdateBut")
        Me.UpdateBut.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.UpdateBut.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.UpdateBut.ForeColor = System.Drawing.Color.White
        Me.UpdateBut.Name = "UpdateBut"
        Me.ToolTip1.SetToolTip(Me.UpdateBut, resources.GetString("UpdateBut.ToolTip"))
        Me.UpdateBut.UseVisualStyleBackColor = False
        '
        'UserSperre
        '
        Me.UserSperre.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.UserSperre, "UserSperre")
        Me.UserSperre.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.UserSperre.FlatAppearance.BorderSize = 0
        Me.UserSperre.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.UserSperre.ForeColor = System.Drawing.Color.Transparent
        Me.UserSperre.Name = "UserSperre"
        Me.UserSperre.UseVisualStyleBackColor = False
        '
        'ContSetup
        '
        Me.ContSetup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContSetup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Beep3, Me.Transcription, Me.ToolStripSeparator2, Me.Setup})
        Me.ContSetup.Name = "ContHelp"
        resources.ApplyResources(Me.ContSetup, "ContSetup")
        '
        'Beep3
        '
        Me.Beep3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Beep3, "Beep3")
        Me.Beep3.Name = "Beep3"
        '
        'Transcription
        '
        Me.Transcription.Name = "Transcription"
        resources.ApplyResources(Me.Transcription, "Transcription")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'Setup
        '
        resources.ApplyResources(Me.Setup, "Setup")
        Me.Setup.Name = "Setup"
        '
        'Arbeitsbuffer
        '
        Me.Arbeitsbuffer.FormattingEnabled = True
        resources.ApplyResources(Me.Arbeitsbuffer, "Arbeitsbuffer")
        Me.Arbeitsbuffer.Name = "Arbeitsbuffer"
        '
        'iQMArbeitsbuffer
        '
        Me.iQMArbeitsbuffer.FormattingEnabled = True
        resources.ApplyResources(Me.iQMArbeitsbuffer, "iQMArbeitsbuffer")
        Me.iQMArbeitsbuffer.Name = "iQMArbeitsbuffer"
        '
        'JobBuffer
        '
        Me.JobBuffer.FormattingEnabled = True
        resources.ApplyResources(Me.JobBuffer, "JobBuffer")
        Me.JobBuffer.Name = "JobBuffer"
        '
        'OptionPannel
        '
        Me.OptionPannel.BackColor = System.Drawing.Color.DimGray
        Me.OptionPannel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.OptionPannel, "OptionPannel")
        Me.OptionPannel.ForeColor = System.Drawing.Color.White
        Me.OptionPannel.Name = "OptionPannel"
        '
        'PLTimer
        '
        Me.PLTimer.Enabled = True
        Me.PLTimer.Interval = 1000
        '
        'RescUeTimer
        '
        Me.RescUeTimer.Interval = 5200
        '
        'Tafel1
        '
        Me.Tafel1.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Tafel1, "Tafel1")
        Me.Tafel1.Name = "Tafel1"
        Me.Tafel1.TabStop = False
        '
        'Tafel2
        '
        Me.Tafel2.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Tafel2, "Tafel2")
        Me.Tafel2.Name = "Tafel2"
        Me.Tafel2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.RecCNT)
        Me.Panel1.Controls.Add(Me.PlistCnt)
        Me.Panel1.Controls.Add(Me.NextRecord)
        Me.Panel1.Controls.Add(Me.PictureBox28)
        Me.Panel1.Controls.Add(Me.PrevRecord)
        Me.Panel1.Controls.Add(Me.GLButPlay)
        Me.Panel1.Controls.Add(Me.ButPlay)
        Me.Panel1.Controls.Add(Me.ButStop)
        Me.Panel1.Controls.Add(Me.EE)
        Me.Panel1.Controls.Add(Me.GL2ButPlay)
        Me.Panel1.Controls.Add(Me.GL2ButStop)
        Me.Panel1.Controls.Add(Me.GL2EE)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'PictureBox28
        '
        Me.PictureBox28.BackColor = System.Drawing.Color.Gray
        resources.ApplyResources(Me.PictureBox28, "PictureBox28")
        Me.PictureBox28.Name = "PictureBox28"
        Me.PictureBox28.TabStop = False
        '
        'GLButPlay
        '
        Me.GLButPlay.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.GLButPlay, "GLButPlay")
        Me.GLButPlay.Name = "GLButPlay"
        Me.GLButPlay.TabStop = False
        '
        'GL2ButPlay
        '
        Me.GL2ButPlay.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.GL2ButPlay, "GL2ButPlay")
        Me.GL2ButPlay.Name = "GL2ButPlay"
        Me.GL2ButPlay.TabStop = False
        '
        'GL2ButStop
        '
        Me.GL2ButStop.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.GL2ButStop, "GL2ButStop")
        Me.GL2ButStop.Name = "GL2ButStop"
        Me.GL2ButStop.TabStop = False
        '
        'GL2EE
        '
        Me.GL2EE.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.GL2EE, "GL2EE")
        Me.GL2EE.Name = "GL2EE"
        Me.GL2EE.TabStop = False
        '
        'PictureBox36
        '
        Me.PictureBox36.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.PictureBox36, "PictureBox36")
        Me.PictureBox36.Name = "PictureBox36"
        Me.PictureBox36.TabStop = False
        '
        'Deckel
        '
        Me.Deckel.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Deckel, "Deckel")
        Me.Deckel.Name = "Deckel"
        Me.Deckel.TabStop = False
        '
        'VPB1
        '
        Me.VPB1.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.VPB1, "VPB1")
        Me.VPB1.Name = "VPB1"
        Me.VPB1.TabStop = False
        '
        'GlimSearch
        '
        Me.GlimSearch.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.GlimSearch, "GlimSearch")
        Me.GlimSearch.Name = "GlimSearch"
        Me.GlimSearch.TabStop = False
        '
        'Picwave
        '
        Me.Picwave.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Picwave, "Picwave")
        Me.Picwave.Name = "Picwave"
        Me.Picwave.TabStop = False
        '
        'StrichO
        '
        Me.StrichO.BackColor = System.Drawing.Color.Black
        Me.StrichO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.StrichO, "StrichO")
        Me.StrichO.Name = "StrichO"
        Me.StrichO.TabStop = False
        '
        'SuchPan
        '
        Me.SuchPan.BackColor = System.Drawing.Color.Transparent
        Me.SuchPan.Controls.Add(Me.convertToWave)
        Me.SuchPan.Controls.Add(Me.PcapGlimm)
        Me.SuchPan.Controls.Add(Me.mp3Glimm1)
        Me.SuchPan.Controls.Add(Me.WavButt)
        Me.SuchPan.Controls.Add(Me.WavGlimm)
        Me.SuchPan.Controls.Add(Me.PcapButt)
        Me.SuchPan.Controls.Add(Me.SRVtry)
        Me.SuchPan.Controls.Add(Me.MP3Butt)
        Me.SuchPan.Controls.Add(Me.CopyMyToSys)
        Me.SuchPan.Controls.Add(Me.PanelFilter)
        Me.SuchPan.Controls.Add(Me.ButFS1)
        Me.SuchPan.Controls.Add(Me.DateHeader)
        Me.SuchPan.Controls.Add(Me.PanelSource)
        Me.SuchPan.Controls.Add(Me.InstantPlay)
        Me.SuchPan.Controls.Add(Me.JustPlay)
        Me.SuchPan.Controls.Add(Me.TabHeader)
        Me.SuchPan.Controls.Add(Me.ManiStatus)
        Me.SuchPan.Controls.Add(Me.LabMark)
        Me.SuchPan.Controls.Add(Me.LabEintr)
        Me.SuchPan.Controls.Add(Me.LBschoen)
        Me.SuchPan.Controls.Add(Me.MainLog)
        Me.SuchPan.Controls.Add(Me.BrowseFolder)
        Me.SuchPan.Controls.Add(Me.EditNote)
        Me.SuchPan.Controls.Add(Me.GlimSearch)
        Me.SuchPan.Controls.Add(Me.NoFiles)
        Me.SuchPan.Controls.Add(Me.NoteText)
        Me.SuchPan.Controls.Add(Me.BrowseDir)
        resources.ApplyResources(Me.SuchPan, "SuchPan")
        Me.SuchPan.Name = "SuchPan"
        '
        'PcapGlimm
        '
        Me.PcapGlimm.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PcapGlimm, "PcapGlimm")
        Me.PcapGlimm.Name = "PcapGlimm"
        Me.PcapGlimm.TabStop = False
        '
        'mp3Glimm1
        '
        Me.mp3Glimm1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.mp3Glimm1, "mp3Glimm1")
        Me.mp3Glimm1.Name = "mp3Glimm1"
        Me.mp3Glimm1.TabStop = False
        '
        'WavGlimm
        '
        Me.WavGlimm.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.WavGlimm, "WavGlimm")
        Me.WavGlimm.Name = "WavGlimm"
        Me.WavGlimm.TabStop = False
        Me.WavGlimm.UseWaitCursor = True
        '
        'TabHeader
        '
        Me.TabHeader.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.TabHeader, "TabHeader")
        Me.TabHeader.ForeColor = System.Drawing.Color.White
        Me.TabHeader.Name = "TabHeader"
        '
        'Gl2Keyw
        '
        Me.Gl2Keyw.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.Gl2Keyw, "Gl2Keyw")
        Me.Gl2Keyw.Name = "Gl2Keyw"
        Me.Gl2Keyw.TabStop = False
        '
        'GlimKeyw
        '
        Me.GlimKeyw.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.GlimKeyw, "GlimKeyw")
        Me.GlimKeyw.Name = "GlimKeyw"
        Me.GlimKeyw.TabStop = False
        '
        'PanMem
        '
        Me.PanMem.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.PanMem.Controls.Add(Me.AussB1)
        Me.PanMem.Controls.Add(Me.GLNAussLoop)
        Me.PanMem.Controls.Add(Me.NAussLoop)
        Me.PanMem.Controls.Add(Me.Auss4B)
        Me.PanMem.Controls.Add(Me.Auss3B)
        Me.PanMem.Controls.Add(Me.Auss2B)
        Me.PanMem.Controls.Add(Me.Auss4A)
        Me.PanMem.Controls.Add(Me.Auss3A)
        Me.PanMem.Controls.Add(Me.Auss2A)
        Me.PanMem.Controls.Add(Me.Auss1B)
        Me.PanMem.Controls.Add(Me.Auss1A)
        Me.PanMem.Controls.Add(Me.Ausspin2)
        Me.PanMem.Controls.Add(Me.Aussrec)
        Me.PanMem.Controls.Add(Me.Snap3)
        Me.PanMem.Controls.Add(Me.Snap1)
        Me.PanMem.Controls.Add(Me.Snap2)
        Me.PanMem.Controls.Add(Me.Snap4)
        Me.PanMem.Controls.Add(Me.AussALL)
        Me.PanMem.Controls.Add(Me.AussB2)
        resources.ApplyResources(Me.PanMem, "PanMem")
        Me.PanMem.Name = "PanMem"
        '
        'GLNAussLoop
        '
        Me.GLNAussLoop.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.GLNAussLoop, "GLNAussLoop")
        Me.GLNAussLoop.Name = "GLNAussLoop"
        Me.GLNAussLoop.TabStop = False
        '
        'Ziehen
        '
        Me.Ziehen.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Ziehen, "Ziehen")
        Me.Ziehen.ForeColor = System.Drawing.Color.White
        Me.Ziehen.Name = "Ziehen"
        '
        'PplGr
        '
        Me.PplGr.BackColor = System.Drawing.Color.Transparent
        Me.PplGr.Controls.Add(Me.DateLab)
        Me.PplGr.Controls.Add(Me.LabMinDur2)
        Me.PplGr.Controls.Add(Me.LabCNTdown)
        Me.PplGr.Controls.Add(Me.RecPosition2)
        Me.PplGr.Controls.Add(Me.LabCNTup)
        Me.PplGr.Controls.Add(Me.LabMaxDur2)
        Me.PplGr.ForeColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PplGr, "PplGr")
        Me.PplGr.Name = "PplGr"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        '
        'PegelBGD
        '
        Me.PegelBGD.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        resources.ApplyResources(Me.PegelBGD, "PegelBGD")
        Me.PegelBGD.Name = "PegelBGD"
        Me.PegelBGD.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.PictureBox10, "PictureBox10")
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.PictureBox5, "PictureBox5")
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.TabStop = False
        '
        'NotifyIcon1
        '
        resources.ApplyResources(Me.NotifyIcon1, "NotifyIcon1")
        '
        'rArbeitsbuffer
        '
        Me.rArbeitsbuffer.FormattingEnabled = True
        resources.ApplyResources(Me.rArbeitsbuffer, "rArbeitsbuffer")
        Me.rArbeitsbuffer.Name = "rArbeitsbuffer"
        '
        'htttpTimeOut
        '
        Me.htttpTimeOut.Interval = 5000
        '
        'httpTimer
        '
        Me.httpTimer.Interval = 95
        '
        'RightVal
        '
        Me.RightVal.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.RightVal, "RightVal")
        Me.RightVal.ForeColor = System.Drawing.Color.White
        Me.RightVal.Name = "RightVal"
        '
        'leftVal
        '
        Me.leftVal.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.leftVal, "leftVal")
        Me.leftVal.ForeColor = System.Drawing.Color.White
        Me.leftVal.Name = "leftVal"
        '
        'VolVal
        '
        Me.VolVal.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.VolVal, "VolVal")
        Me.VolVal.ForeColor = System.Drawing.Color.White
        Me.VolVal.Name = "VolVal"
        '
        'InfoPanel
        '
        Me.InfoPanel.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.InfoPanel, "InfoPanel")
        Me.InfoPanel.Controls.Add(Me.PanMem)
        Me.InfoPanel.Controls.Add(Me.SlMemory)
        Me.InfoPanel.Controls.Add(Me.StrichO)
        Me.InfoPanel.Controls.Add(Me.InfoL)
        Me.InfoPanel.Controls.Add(Me.LabTTA)
        Me.InfoPanel.Controls.Add(Me.TTRpic)
        Me.InfoPanel.Controls.Add(Me.InfoID)
        Me.InfoPanel.Controls.Add(Me.Richtpic)
        Me.InfoPanel.Controls.Add(Me.LabEnc)
        Me.InfoPanel.Controls.Add(Me.InfoR)
        Me.InfoPanel.Controls.Add(Me.LabCalled)
        Me.InfoPanel.Controls.Add(Me.LabID)
        Me.InfoPanel.Controls.Add(Me.LabCaller)
        Me.InfoPanel.Name = "InfoPanel"
        '
        'InfoL
        '
        Me.InfoL.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.InfoL, "InfoL")
        Me.InfoL.ForeColor = System.Drawing.Color.White
        Me.InfoL.Name = "InfoL"
        '
        'InfoID
        '
        Me.InfoID.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.InfoID, "InfoID")
        Me.InfoID.ForeColor = System.Drawing.Color.White
        Me.InfoID.Name = "InfoID"
        '
        'InfoR
        '
        Me.InfoR.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.InfoR, "InfoR")
        Me.InfoR.ForeColor = System.Drawing.Color.White
        Me.InfoR.Name = "InfoR"
        '
        'StrichU
        '
        Me.StrichU.BackColor = System.Drawing.Color.Black
        Me.StrichU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.StrichU, "StrichU")
        Me.StrichU.Name = "StrichU"
        Me.StrichU.TabStop = False
        '
        'myH
        '
        Me.myH.BackColor = System.Drawing.Color.Transparent
        Me.myH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.myH, "myH")
        Me.myH.ForeColor = System.Drawing.Color.White
        Me.myH.Name = "myH"
        '
        'myhH
        '
        resources.ApplyResources(Me.myhH, "myhH")
        Me.myhH.BackColor = System.Drawing.Color.Transparent
        Me.myhH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myhH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.myhH.ForeColor = System.Drawing.Color.White
        Me.myhH.Name = "myhH"
        '
        'CntPannel
        '
        Me.CntPannel.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        resources.ApplyResources(Me.CntPannel, "CntPannel")
        Me.CntPannel.Controls.Add(Me.Nstoric)
        Me.CntPannel.Controls.Add(Me.NPlus)
        Me.CntPannel.Controls.Add(Me.Panel3)
        Me.CntPannel.Controls.Add(Me.Nminus)
        Me.CntPannel.Name = "CntPannel"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.TextBox1)
        Me.Panel3.Controls.Add(Me.TextBox2)
        Me.Panel3.Controls.Add(Me.TextBox3)
        Me.Panel3.Controls.Add(Me.TextBox4)
        Me.Panel3.Controls.Add(Me.Button3)
        Me.Panel3.Controls.Add(Me.TextBox5)
        Me.Panel3.Controls.Add(Me.Button4)
        Me.Panel3.Controls.Add(Me.Button5)
        Me.Panel3.Controls.Add(Me.Button6)
        Me.Panel3.Controls.Add(Me.Button7)
        Me.Panel3.Controls.Add(Me.TextBox6)
        Me.Panel3.Controls.Add(Me.TextBox7)
        Me.Panel3.Controls.Add(Me.PictureBox4)
        Me.Panel3.Controls.Add(Me.PictureBox6)
        Me.Panel3.Controls.Add(Me.PictureBox7)
        Me.Panel3.Controls.Add(Me.PictureBox9)
        Me.Panel3.Controls.Add(Me.PictureBox14)
        Me.Panel3.Controls.Add(Me.PictureBox15)
        Me.Panel3.Controls.Add(Me.PictureBox16)
        Me.Panel3.Controls.Add(Me.PictureBox17)
        Me.Panel3.Controls.Add(Me.Button8)
        Me.Panel3.Controls.Add(Me.Button9)
        Me.Panel3.Controls.Add(Me.Button10)
        Me.Panel3.Controls.Add(Me.PictureBox18)
        Me.Panel3.Controls.Add(Me.PictureBox20)
        Me.Panel3.Controls.Add(Me.PictureBox21)
        Me.Panel3.Controls.Add(Me.PictureBox22)
        Me.Panel3.Controls.Add(Me.TextBox8)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox6, "PictureBox6")
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox7, "PictureBox7")
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox9, "PictureBox9")
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.TabStop = False
        '
        'PictureBox14
        '
        Me.PictureBox14.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox14, "PictureBox14")
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.TabStop = False
        '
        'PictureBox15
        '
        Me.PictureBox15.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox15, "PictureBox15")
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.TabStop = False
        '
        'PictureBox16
        '
        Me.PictureBox16.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox16, "PictureBox16")
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.TabStop = False
        '
        'PictureBox17
        '
        Me.PictureBox17.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox17, "PictureBox17")
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.TabStop = False
        '
        'PictureBox18
        '
        Me.PictureBox18.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox18, "PictureBox18")
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.TabStop = False
        '
        'PictureBox20
        '
        Me.PictureBox20.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox20, "PictureBox20")
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.TabStop = False
        '
        'PictureBox21
        '
        Me.PictureBox21.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox21, "PictureBox21")
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.TabStop = False
        '
        'PictureBox22
        '
        Me.PictureBox22.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox22, "PictureBox22")
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Looping1)
        Me.Panel2.Controls.Add(Me.SSysFlist)
        Me.Panel2.Controls.Add(Me.SMyFavList)
        Me.Panel2.Controls.Add(Me.Export)
        Me.Panel2.Controls.Add(Me.NoRoot)
        Me.Panel2.Controls.Add(Me.PlayRC)
        Me.Panel2.Name = "Panel2"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Button11)
        Me.Panel4.Controls.Add(Me.Button12)
        Me.Panel4.Controls.Add(Me.TextBox9)
        Me.Panel4.Controls.Add(Me.TextBox10)
        Me.Panel4.Controls.Add(Me.TextBox11)
        Me.Panel4.Controls.Add(Me.TextBox12)
        Me.Panel4.Controls.Add(Me.Button13)
        Me.Panel4.Controls.Add(Me.TextBox13)
        Me.Panel4.Controls.Add(Me.Button14)
        Me.Panel4.Controls.Add(Me.Button15)
        Me.Panel4.Controls.Add(Me.Button16)
        Me.Panel4.Controls.Add(Me.Button17)
        Me.Panel4.Controls.Add(Me.TextBox14)
        Me.Panel4.Controls.Add(Me.TextBox15)
        Me.Panel4.Controls.Add(Me.PictureBox1)
        Me.Panel4.Controls.Add(Me.PictureBox2)
        Me.Panel4.Controls.Add(Me.PictureBox23)
        Me.Panel4.Controls.Add(Me.PictureBox24)
        Me.Panel4.Controls.Add(Me.PictureBox25)
        Me.Panel4.Controls.Add(Me.PictureBox26)
        Me.Panel4.Controls.Add(Me.PictureBox27)
        Me.Panel4.Controls.Add(Me.PictureBox29)
        Me.Panel4.Controls.Add(Me.Button18)
        Me.Panel4.Controls.Add(Me.Button19)
        Me.Panel4.Controls.Add(Me.Button20)
        Me.Panel4.Controls.Add(Me.PictureBox30)
        Me.Panel4.Controls.Add(Me.PictureBox31)
        Me.Panel4.Controls.Add(Me.PictureBox32)
        Me.Panel4.Controls.Add(Me.PictureBox33)
        Me.Panel4.Controls.Add(Me.TextBox16)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'PictureBox23
        '
        Me.PictureBox23.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox23, "PictureBox23")
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.TabStop = False
        '
        'PictureBox24
        '
        Me.PictureBox24.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox24, "PictureBox24")
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.TabStop = False
        '
        'PictureBox25
        '
        Me.PictureBox25.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox25, "PictureBox25")
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.TabStop = False
        '
        'PictureBox26
        '
        Me.PictureBox26.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox26, "PictureBox26")
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.TabStop = False
        '
        'PictureBox27
        '
        Me.PictureBox27.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox27, "PictureBox27")
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.TabStop = False
        '
        'PictureBox29
        '
        Me.PictureBox29.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox29, "PictureBox29")
        Me.PictureBox29.Name = "PictureBox29"
        Me.PictureBox29.TabStop = False
        '
        'PictureBox30
        '
        Me.PictureBox30.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox30, "PictureBox30")
        Me.PictureBox30.Name = "PictureBox30"
        Me.PictureBox30.TabStop = False
        '
        'PictureBox31
        '
        Me.PictureBox31.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox31, "PictureBox31")
        Me.PictureBox31.Name = "PictureBox31"
        Me.PictureBox31.TabStop = False
        '
        'PictureBox32
        '
        Me.PictureBox32.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox32, "PictureBox32")
        Me.PictureBox32.Name = "PictureBox32"
        Me.PictureBox32.TabStop = False
        '
        'PictureBox33
        '
        Me.PictureBox33.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.PictureBox33, "PictureBox33")
        Me.PictureBox33.Name = "PictureBox33"
        Me.PictureBox33.TabStop = False
        '
        'RecPannel
        '
        Me.RecPannel.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.RecPannel, "RecPannel")
        Me.RecPannel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RecPannel.Controls.Add(Me.UpdateBut)
        Me.RecPannel.Controls.Add(Me.Heartbeat)
        Me.RecPannel.Controls.Add(Me.FileAct)
        Me.RecPannel.Controls.Add(Me.Frec)
        Me.RecPannel.Controls.Add(Me.RECtry)
        Me.RecPannel.Controls.Add(Me.ChinRec)
        Me.RecPannel.Controls.Add(Me.RecMessage)
        Me.RecPannel.Controls.Add(Me.Button41)
        Me.RecPannel.Controls.Add(Me.ChinTent)
        Me.RecPannel.Controls.Add(Me.RecSymb)
        Me.RecPannel.Controls.Add(Me.RecRST)
        Me.RecPannel.Controls.Add(Me.ExitRecorder)
        Me.RecPannel.Name = "RecPannel"
        '
        'RecMessage
        '
        Me.RecMessage.BackColor = System.Drawing.Color.Transparent
        Me.RecMessage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.RecMessage, "RecMessage")
        Me.RecMessage.ForeColor = System.Drawing.Color.White
        Me.RecMessage.Name = "RecMessage"
        '
        'RecTimer
        '
        Me.RecTimer.Interval = 200
        '
        'Hertzschlag
        '
        Me.Hertzschlag.Enabled = True
        Me.Hertzschlag.Interval = 1000
        '
        'MediaPlayer1
        '
        resources.ApplyResources(Me.MediaPlayer1, "MediaPlayer1")
        Me.MediaPlayer1.Name = "MediaPlayer1"
        Me.MediaPlayer1.OcxState = CType(resources.GetObject("MediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'Form1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.LessDir)
        Me.Controls.Add(Me.GoKonfig)
        Me.Controls.Add(Me.Deckel)
        Me.Controls.Add(Me.RecPannel)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.CntPannel)
        Me.Controls.Add(Me.SysStatus)
        Me.Controls.Add(Me.myhH)
        Me.Controls.Add(Me.Gl2Keyw)
        Me.Controls.Add(Me.myH)
        Me.Controls.Add(Me.Keyw)
        Me.Controls.Add(Me.StrichU)
        Me.Controls.Add(Me.GlimKeyw)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.FDim)
        Me.Controls.Add(Me.InfoPanel)
        Me.Controls.Add(Me.PlessCDR)
        Me.Controls.Add(Me.UserSperre)
        Me.Controls.Add(Me.PLabel1)
        Me.Controls.Add(Me.PplGr)
        Me.Controls.Add(Me.PWTB)
        Me.Controls.Add(Me.MyHelp)
        Me.Controls.Add(Me.MinButt)
        Me.Controls.Add(Me.PlessVolume)
        Me.Controls.Add(Me.BeepButt)
        Me.Controls.Add(Me.MLmall)
        Me.Controls.Add(Me.myVol)
        Me.Controls.Add(Me.SetmyVol)
        Me.Controls.Add(Me.VPB1)
        Me.Controls.Add(Me.PictureBox12)
        Me.Controls.Add(Me.MaxVol)
        Me.Controls.Add(Me.ButX2)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.rArbeitsbuffer)
        Me.Controls.Add(Me.SuchPan)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox36)
        Me.Controls.Add(Me.PictureBox10)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.DelLeft)
        Me.Controls.Add(Me.DelRight)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.TPB1)
        Me.Controls.Add(Me.TransPictureBox)
        Me.Controls.Add(Me.Daempf3)
        Me.Controls.Add(Me.Daempf2)
        Me.Controls.Add(Me.TransSW)
        Me.Controls.Add(Me.VPB3)
        Me.Controls.Add(Me.VPB2)
        Me.Controls.Add(Me.PegelBGD)
        Me.Controls.Add(Me.LabRC)
        Me.Controls.Add(Me.ROnOff)
        Me.Controls.Add(Me.ButMute)
        Me.Controls.Add(Me.LOnOff)
        Me.Controls.Add(Me.iQMlistLed)
        Me.Controls.Add(Me.iQMLinkLed)
        Me.Controls.Add(Me.Picwave)
        Me.Controls.Add(Me.RHeader)
        Me.Controls.Add(Me.LabProc)
        Me.Controls.Add(Me.Tafel2)
        Me.Controls.Add(Me.Tafel1)
        Me.Controls.Add(Me.iQMablist)
        Me.Controls.Add(Me.MediaPlayer1)
        Me.Controls.Add(Me.LeftVolume2)
        Me.Controls.Add(Me.RightVolume2)
        Me.Controls.Add(Me.Volsumme2)
        Me.Controls.Add(Me.iQMlab)
        Me.Controls.Add(Me.JobBuffer)
        Me.Controls.Add(Me.iQMArbeitsbuffer)
        Me.Controls.Add(Me.iQMLIst)
        Me.Controls.Add(Me.Arbeitsbuffer)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.OrgUrl)
        Me.Controls.Add(Me.OptionPannel)
        Me.Controls.Add(Me.Ziehen)
        Me.Controls.Add(Me.VolVal)
        Me.Controls.Add(Me.leftVal)
        Me.Controls.Add(Me.RightVal)
        Me.Controls.Add(Me.Counterbox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form1"
        Me.ActionCM.ResumeLayout(False)
        CType(Me.TTRpic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Volsumme2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightVolume2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftVolume2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TransSW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TransPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NoRoot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabEnc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlessVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VPB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VPB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Counterbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlessCDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SlMemory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Richtpic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ConHelp.ResumeLayout(False)
        Me.PanelSource.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox46, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFilter.ResumeLayout(False)
        Me.PanelFilter.PerformLayout()
        CType(Me.LessDir, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContSetup.ResumeLayout(False)
        CType(Me.Tafel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tafel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GLButPlay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GL2ButPlay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GL2ButStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GL2EE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Deckel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VPB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GlimSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picwave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StrichO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuchPan.ResumeLayout(False)
        Me.SuchPan.PerformLayout()
        CType(Me.PcapGlimm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mp3Glimm1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WavGlimm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gl2Keyw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GlimKeyw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanMem.ResumeLayout(False)
        CType(Me.GLNAussLoop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PplGr.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PegelBGD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.InfoPanel.ResumeLayout(False)
        CType(Me.StrichU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CntPannel.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox33, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RecPannel.ResumeLayout(False)
        CType(Me.MediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
