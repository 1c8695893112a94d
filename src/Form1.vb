' Declares the state of the main Windows Forms window: the designer-placed controls, two form
' timers, a context menu, and a large set of form-wide fields that the rest of the partial class
' reads and writes. The imports bring in Windows Media Player interop, sockets, directory
' services, a core audio wrapper and XML, so code elsewhere in the class can use those types
' without qualifying them. Three parallel groups of network fields each have their own stream,
' writer, reader, link flags and counters, which keeps three connections apart. A TcpListener
' field holds a listening socket. Nearly every field is Public, so any code that holds a reference
' to the form can change them.
Imports System.IO
Imports AxWMPLib
Imports WMPLib
Imports System.Threading
Imports System.Net
Imports System.Net.Sockets
Imports System.DirectoryServices
Imports MB.Controls
Imports System.Drawing.Drawing2D
Imports CoreAudioApi
Imports System.Xml

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds non-visual components added through the designer; as an uninitialised field it is
    ''' Nothing until code assigns a container to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events with Handles clauses, and reassigning
    ''' one of these fields moves those handlers to the new object; Friend makes each control
    ''' reachable from any code in the same assembly.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox21 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents DateHeader As System.Windows.Forms.Label
    Friend WithEvents ButFS1 As System.Windows.Forms.Button
    Friend WithEvents ActionCM As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MLdel1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MLauss1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MLcopy1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Normlist As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox24 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox25 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox26 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox27 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox29 As System.Windows.Forms.PictureBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents PictureBox30 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox31 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox32 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox33 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents PanelSource As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox34 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox35 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox37 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox38 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox39 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox40 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox41 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox42 As System.Windows.Forms.PictureBox
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents PictureBox43 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox44 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox45 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox46 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents CopyMyToSys As System.Windows.Forms.Button
    Friend WithEvents PanelFilter As System.Windows.Forms.Panel
    Friend WithEvents IOin As System.Windows.Forms.Button
    Friend WithEvents IOout As System.Windows.Forms.Button
    Friend WithEvents NPlus As System.Windows.Forms.Label
    Friend WithEvents Nminus As System.Windows.Forms.Label
    Friend WithEvents Nstoric As System.Windows.Forms.Label
    Friend WithEvents Aussrec As System.Windows.Forms.Button
    Friend WithEvents Ausspin2 As System.Windows.Forms.Button
    Friend WithEvents Auss1A As System.Windows.Forms.Label
    Friend WithEvents Auss1B As System.Windows.Forms.Label
    Friend WithEvents Auss4B As System.Windows.Forms.Label
    Friend WithEvents Auss3B As System.Windows.Forms.Label
    Friend WithEvents Auss2B As System.Windows.Forms.Label
    Friend WithEvents Auss4A As System.Windows.Forms.Label
    Friend WithEvents Auss3A As System.Windows.Forms.Label
    Friend WithEvents Auss2A As System.Windows.Forms.Label
    Friend WithEvents NAussLoop As System.Windows.Forms.Button
    Friend WithEvents GLNAussLoop As System.Windows.Forms.PictureBox
    Friend WithEvents MP3Butt As System.Windows.Forms.Label
    Friend WithEvents iQMLink As System.Windows.Forms.Button
    Friend WithEvents SRVtry As System.Windows.Forms.Label
    Friend WithEvents RecPannel As System.Windows.Forms.Panel
    Friend WithEvents ChinRec As System.Windows.Forms.Label
    Friend WithEvents RecSymb As System.Windows.Forms.Button
    Friend WithEvents ChinTent As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler can touch controls
    ''' directly, but a long-running handler blocks painting and input until it returns.
    ''' </summary>
    Friend WithEvents RecTimer As System.Windows.Forms.Timer
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents RecMessage As System.Windows.Forms.Label
    Friend WithEvents Frec As System.Windows.Forms.Label
    Friend WithEvents Heartbeat As System.Windows.Forms.Label
    Friend WithEvents FileAct As System.Windows.Forms.Label
    ''' <summary>
    ''' This second UI-thread timer is independent of RecTimer: each has its own Interval and
    ''' Enabled state, so starting or stopping one never affects the other.
    ''' </summary>
    Friend WithEvents Hertzschlag As System.Windows.Forms.Timer
    Friend WithEvents WavButt As System.Windows.Forms.Label
    Friend WithEvents PcapButt As System.Windows.Forms.Label
    Friend WithEvents WavGlimm As System.Windows.Forms.PictureBox
    Friend WithEvents PcapGlimm As System.Windows.Forms.PictureBox
    Friend WithEvents mp3Glimm1 As System.Windows.Forms.PictureBox
    Friend WithEvents LessDir As System.Windows.Forms.PictureBox
    Friend WithEvents convertToWave As System.Windows.Forms.Button
    Friend WithEvents StoreTAN As System.Windows.Forms.Button
    Friend WithEvents TANtext As System.Windows.Forms.TextBox
    Friend WithEvents UpdateBut As System.Windows.Forms.Button

    ''' <summary>
    ''' Declared with Dim at class level, so it is Private to Form1, unlike the Public fields around
    ''' it.
    ''' </summary>
    Dim rs As String
    ''' <summary>
    ''' Integer fields start at 0, Boolean fields at False and String fields at Nothing, so code
    ''' that reads a string field before anything sets it must allow for Nothing.
    ''' </summary>
    Public PlayMin As Integer
    Public Playsec As Integer
    Public Playhour As Integer
    Public PlayUhun As Integer
    Public PlayDhun As Integer
    ''' <summary>
    ''' These playback amounts are Double; storing one back into the Integer time fields rounds to
    ''' the nearest even number on ties, for example 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Public PlayDuration As Double
    Public Playcnt As Double
    Public PlayRest As Double
    Public PlayerStart As Boolean
    ''' <summary>
    ''' Point is a value type, so assigning this field to a local makes a copy, and changing X or Y
    ''' on that local leaves the field unchanged unless the whole Point is assigned back.
    ''' </summary>
    Public mouseOffset As Point
    Dim ResourceFilePath As String
    Dim FileToPlay As String
    Dim ResourceURL As String
    Public SchirmMaxX As Integer
    Public SchirmMaxY As Integer
    Public httpUser As String
    Public httpPw As String
    Public sDrive As String
    Public CFpath As String
    Public MapCF As Boolean
    Public TestF As Boolean
    Public RenOK As Boolean
    Public FileToProcess As Boolean
    Public StoreRoot As String
    Public StoreRTtmp As String
    Public MainlDelay As Integer
    Public DimCDR0 As Integer
    Public MyActDay As Integer
    Public Gag As Integer
    Public CDR0new As Boolean
    Public Edition As String
    Public Version As String
    Public Build As String
    Public Periode As String
    Public PerioTmp As String
    Public IOdir As String
    ''' <summary>
    ''' Declare Auto lets the runtime choose the ANSI or Unicode entry point of CreateDC; the
    ''' returned device-context handle is zero on failure, and a non-zero handle must be released
    ''' with DeleteDC when finished.
    ''' </summary>
    Private Declare Auto Function CreateDC Lib "gdi32.dll" Alias "CreateDC" (ByVal lpszDriver As String, ByVal lpszDevice As String, ByVal lpszOutput As Integer,
      ByVal lpInitData As IntPtr) As IntPtr
    ''' <summary>
    ''' Returns one capability value of a device context, selected by nIndex; the context must still
    ''' be open, so the call has to come after CreateDC and before DeleteDC.
    ''' </summary>
    Private Declare Function GetDeviceCaps Lib "gdi32" (ByVal hdc As Integer, ByVal nIndex As Integer) As Integer
    ''' <summary>
    ''' Releases a context obtained from CreateDC and returns nonzero on success; once it succeeds,
    ''' the handle must not be passed to GetDeviceCaps or DeleteDC again.
    ''' </summary>
    Private Declare Function DeleteDC Lib "gdi32.dll" (ByVal hdc As IntPtr) As Integer
    Public PlayerManualStop As Boolean
    Public PlaylistStop As Boolean
    Public SperrSuche As Boolean
    Public Selected As Boolean
    Public PlayerDrive As String
    Public DoDa As String
    Public Blinken As Integer
    Public myRoot As String
    Public ActualClip As String
    Public ssle As Integer
    Public pl As Integer
    Public LastMasterVol As Integer
    Public RecEnabled As Boolean
    Public PingBoolean As Boolean
    Public LinkOK As Boolean
    Public RecKeepAlive As Integer
    ''' <summary>
    ''' A StreamWriter buffers text, so unless AutoFlush is set, data written through streamw
    ''' reaches the NetworkStream only on Flush or Close; StreamReader.ReadLine on a network stream
    ''' blocks until a full line arrives or the peer closes the connection, in which case it returns
    ''' Nothing.
    ''' </summary>
    Dim stream As NetworkStream
    Dim streamw As StreamWriter
    Dim streamr As StreamReader
    Public Threadcnt As Integer
    Public AussVon As Integer
    Public AussBis As Integer
    Public Warschonmal As Boolean
    Public DoAussLoop As Boolean
    Public inPause As Boolean
    Public inPlay As Boolean
    Public TransS As Boolean
    Public Abschreib As Boolean
    Public Instring As String
    Public iQMEnabled As Boolean
    Public iQMPingBoolean As Boolean
    Public iQMLinkOK As Boolean
    Public iQMKeepAlive As Integer
    ''' <summary>
    ''' This second connection group has the same shape as stream, streamw and streamr; its reader
    ''' and writer must wrap iQMstream rather than the first stream, or the two conversations would
    ''' mix on one socket.
    ''' </summary>
    Dim iQMstream As NetworkStream
    Dim iQMstreamw As StreamWriter
    Dim iQMstreamr As StreamReader
    Public iQMThreadcnt As Integer
    Public iQMAussVon As Integer
    Public iQMAussBis As Integer
    Public iQMWarschonmal As Boolean
    Public iQMDoAussLoop As Boolean
    Public iQMInstring As String
    ''' <summary>
    ''' This third group is again separate: the r-prefixed flags, counters and Instring belong to
    ''' the rstream connection only and are not shared with the other two groups.
    ''' </summary>
    Public rEnabled As Boolean
    Public rPingBoolean As Boolean
    Public rLinkOK As Boolean
    Public rKeepAlive As Integer
    Dim rstream As NetworkStream
    Dim rstreamw As StreamWriter
    Dim rstreamr As StreamReader
    Public rThreadcnt As Integer
    Public rWarschonmal As Boolean
    Public rInstring As String
    ''' <summary>
    ''' itm is a class-level ListViewItem, so whichever method last assigned it leaves that item
    ''' visible to the next method that reads it.
    ''' </summary>
    Dim itm As ListViewItem
    ''' <summary>
    ''' An audio endpoint object from the CoreAudioApi import. It stays Nothing until assigned, and
    ''' calling a member on it before then throws NullReferenceException.
    ''' </summary>
    Public device As MMDevice
    Public Lev1 As Integer
    Public Lev2 As Integer
    Public Lev3 As Integer
    Public ALev1 As Integer
    Public ALev2 As Integer
    Public ALev3 As Integer
    Public BLev1 As Integer
    Public BLev2 As Integer
    Public BLev3 As Integer
    Public PegelMalZwei As Boolean
    Public DownCNT As Boolean
    Public TrackDuration As Integer
    Public JustPlayer As Boolean
    ''' <summary>
    ''' Shared fields exist once for the whole class, so every Form1 instance reads and overwrites
    ''' the same McPx and McPy values, unlike the per-instance fields around them.
    ''' </summary>
    Public Shared McPx As Integer
    Public Shared McPy As Integer
    Public MCI As ListViewItem
    Public Pfad As String
    Public Docking As Boolean
    ''' <summary>
    ''' This NetworkStream is separate from the three stream groups above; because it is Public, any
    ''' code holding the form can write to it or close it.
    ''' </summary>
    Public myStream As NetworkStream

    Private RCStartupTCP As Boolean
    ''' <summary>
    ''' A TcpListener accepts connections only after Start and releases its port on Stop; while it
    ''' is started, a second listener on the same address and port cannot start.
    ''' </summary>
    Private RCserver As System.Net.Sockets.TcpListener
    Public LastMessage As String
    Public RCportN As Integer
    Public RCjustOne As Boolean
    Public RCcom As Boolean
    Public SMyVol As Boolean
    Public MuteSwitch As Boolean
    Public XMLFileName As String
    ''' <summary>
    ''' In Visual Basic Date is another name for DateTime, so SecFW and SecFC have the same type and
    ''' can be compared or assigned to each other directly.
    ''' </summary>
    Public SecFW As DateTime
    Public SecFC As Date
    Public SecFN As String
    Public SecFL As Double
    Public MyVolVal As Integer
    Public MyRightVal As Integer
    Public MyleftVal As Integer
    Public TraChannel As Integer
    Public VideoSwitch As Boolean
    Public ArchievEin As Boolean
    Public AllowBackup As Boolean
    Public DirEmpty As Boolean
    Public BrowseDtmp As String
    Public UserSchluessel As String
    Public NoteDatei As String
    Public uSchl As Boolean
    Public LevX As Integer
    Public SnapPointer As Integer
    Public TrackTime As Integer
    Public StoricDummy As Integer
    Public VideoHeight As Integer
    Public DoAllLoop As Boolean
    Public StoricTS As Boolean
    Public LedVid As Boolean
    Public TafelHohe As Integer
    Public Tafeltick As Integer
    Public TafelBreite As Integer
    Public TafelRight As Boolean
    Public TafelNew As Boolean
    Public Minim As Boolean

    ''' <summary>
    ''' Graphics and Pen objects wrap GDI+ resources and implement IDisposable; a Graphics obtained
    ''' from CreateGraphics is valid only while its control's handle exists, so using these fields
    ''' after that control is disposed throws.
    ''' </summary>
    Public Tg1 As Graphics
    Public Tg2 As Graphics
    Public VG1 As Graphics
    Public VG2 As Graphics
    Public VG3 As Graphics
    Public Tp As Pen
    Public Tbl As Pen
    Public Vpen As Pen
    Public Cpen As Pen
    Public Rpen As Pen
    Public C1Pen As Pen

    Public Tafel1x As Integer
    Public Tafel2x As Integer
    Public Tafel1y As Integer
    Public Tafel2y As Integer
    ''' <summary>
    ''' Bitmap also holds unmanaged memory, so replacing this field without calling Dispose on the
    ''' old bitmap keeps that memory until finalization.
    ''' </summary>
    Public bmp1 As Bitmap
    Public UserLock As Boolean
    Public MoveLock As Boolean
    Public MoveUP As Boolean
    Public MoveDone As Boolean
    Public HPeak1 As Integer
    Public Hblack1 As Integer
    Public Vlc1 As Integer
    Public HPeak2 As Integer
    Public Hblack2 As Integer
    Public Vlc2 As Integer
    Public HPeak3 As Integer
    Public Hblack3 As Integer
    Public Vlc3 As Integer
    Public MyOffset As Integer
    Public xmlText As String
    Public Mydecriptfile As String
    Public mp3Flag As Boolean
    Public WavFlag As Boolean
    Public PcapFlag As Boolean
    Public AESflag As Boolean
    Public ExportFlag As Boolean
    Public AESnoGo As Boolean
    Public MyXMLString As String
    Public RCSPressPl As Boolean
    Public RCSPause As Boolean
    Public T1FirstLoop As Boolean

    ''' <summary>
    ''' Layout fields start at 0; Integer division by one before it is set, for example 100 \
    ''' myHalfW while myHalfW is 0, throws DivideByZeroException.
    ''' </summary>
    Public myHight As Integer
    Public myWidth As Integer
    Public myHalfH As Integer
    Public myHalfW As Integer
    Public myDeltaW As Integer
    Public mySuchPan As Integer
    Public myNurPl As Integer
    Public Dcnt1 As Integer
    Public Dcnt2 As Integer
    Public Dcnt3 As Integer
    Public inT1 As Boolean
    Public inT2 As Boolean
    Public inT3 As Boolean
    Public LocalHost As Boolean
    Public MyOwnIPaddr As String
    Public LocalPW As String
    Public CentralPW As String
    ''' <summary>
    ''' A Color field starts as Color.Empty, whose alpha is 0, so drawing with myColorBL before
    ''' anything assigns it produces nothing visible.
    ''' </summary>
    Public myColorBL As Color
    Public MyLNS As String
    Public MyFAV As String
    Public SysFAV As String
    Public PlayerLog As String
    Public MySHD As String
    Public MySHP As String
    Public myREC As String
    Public LastPlay As Boolean
    Public mFavPlay As Boolean
    Public FavPlay As Boolean
    Public BeAslave As Boolean
    Public HttpView As Boolean
    Public HttpJob As Boolean
    Public SCHflag As Boolean
    Public Keyword As Boolean
    Public noStoric As Boolean
    Public xmldatei As String
    Public RMovePos As Integer
    Public RecLinkStatus As Integer
    Public RecOK As Boolean
    Public showDirflag As Boolean
    Public jetztklar As Boolean
    Public myGUI As String
    Public HttpPassword As String
    Public RecorderPassword As String
    Public SnapFlag As Boolean
    Public ActDir As String
End Class
