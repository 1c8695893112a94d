Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Threading.Thread
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    ''' <summary>
    ''' Bounds are upper indexes, so this holds 101 rows of 2 entries.
    ''' </summary>
    Public FileToKill(100, 1) As String
    Public Playlist(100) As String

    Public Rdata(10, 99), Cdata(8, 99), CDRnib(9) As String

    '*****Remote Control*******
    Private client As New TcpClient
    ''' <summary>
    ''' Each name gets its own new unstarted Thread, all running Listen.
    ''' </summary>
    Public t, t2, t3, t4, t5 As New System.Threading.Thread(AddressOf Listen)

    Private iQMclient As New TcpClient
    Public iQMt, iQMt2, iQMt3, iQMt4, iQMt5 As New System.Threading.Thread(AddressOf iQMListen)


    Private rclient As New TcpClient
    Public rt, rt2, rt3, rt4, rt5 As New System.Threading.Thread(AddressOf rListen)

    Public MCIFields(4) As String
    Public DoMCRef As Boolean = False



    Private RCclient As New TcpClient
    Private RCt As Threading.Thread = New Thread(AddressOf RCListenToNewConnection)
    Private list As List(Of Connection) = New List(Of Connection)
    ''' <summary>
    ''' RCportN is still 0 when this initializer runs, so this endpoint is built with port 0; a
    ''' later value in RCportN does not change it.
    ''' </summary>
    Private ipendpoint As IPEndPoint = New IPEndPoint(Net.IPAddress.Any, RCportN)


    Public MyColorON As System.Drawing.Color = Color.Yellow


    Public MySliderON As System.Drawing.Color = Color.FromArgb(41, 41, 41)

    Public SNAP(3, 1) As Integer

    Public MyDrives(23) As String

    Public StoreActivity As Boolean = False

    'New Update 1.1
    Public FirstLoop As Boolean = True
    Public FileTrans As Boolean = False
    Public ndKey As Boolean = False
    Public formatTyp As Integer = 0
    Public noCredential As Boolean = False
    Public NoRecCred As Boolean = False
    Public doNotPing As Boolean = False
    Public playRemote As Boolean = True

    Public TanSupport As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
