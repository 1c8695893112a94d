Imports System.Collections.Concurrent
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: TestCollectionOrderer("ixbeDex.Tests.FixedOrder", "ixbeDex.Tests")>

''' <summary>All tests share the program's one main window, as a user's session does, so the test
''' classes run in one fixed order: start and layout first, the links last.</summary>
Public Class FixedOrder
    Implements Xunit.ITestCollectionOrderer
    Private Shared ReadOnly Order As String() = {"StartTests", "LayoutTests", "PcapTests", "RecordsTests", "PlayTests", "SettingsTests", "LinksTests"}

    Public Function OrderTestCollections(collections As IEnumerable(Of Xunit.Abstractions.ITestCollection)) As IEnumerable(Of Xunit.Abstractions.ITestCollection) Implements Xunit.ITestCollectionOrderer.OrderTestCollections
        Return collections.OrderBy(Function(c) Array.FindIndex(Order, Function(n) c.DisplayName.EndsWith("." & n)))
    End Function
End Class

''' <summary>Runs test code on one STA thread, where the program's default forms live as they do in
''' the program, with the settings folder (ApplicationData) in a fresh temporary folder.</summary>
Friend Module UI
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private uiThread As Thread
    Private stuck As Boolean
    Friend ReadOnly Home As String = Path.Combine(Path.GetTempPath(), "ixbeDex.Tests." & Process.GetCurrentProcess().Id)

    ''' <summary>Runs the action on the UI thread and waits for it; its exception is the test's.</summary>
    Sub Run(action As Action)
        SyncLock work
            If uiThread Is Nothing Then
                Directory.CreateDirectory(Home)
                Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Home)
                uiThread = New Thread(AddressOf PumpForever) With {.IsBackground = True}
                uiThread.SetApartmentState(ApartmentState.STA)
                uiThread.Start()
            End If
        End SyncLock
        If stuck Then Throw New TimeoutException("UI thread still busy with an earlier test")
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             action()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            If Not done.Wait(TimeSpan.FromMinutes(2)) Then
                stuck = True
                Throw New TimeoutException("UI thread did not finish")
            End If
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub PumpForever()
        Dim action As Action = Nothing
        Do
            If work.TryTake(action, 10) Then action()
            Application.DoEvents()
        Loop
    End Sub

    ''' <summary>Pumps messages until the condition holds or the seconds run out; returns the condition.</summary>
    Function Pump(seconds As Double, Optional condition As Func(Of Boolean) = Nothing) As Boolean
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            If condition IsNot Nothing AndAlso condition() Then Return True
            Thread.Sleep(10)
        Loop While Date.Now < until
        Return condition IsNot Nothing AndAlso condition()
    End Function

    ''' <summary>The program's main window, shown and started as the program starts it.</summary>
    Function Main() As ixbeDex.Form1
        Dim f As ixbeDex.Form1 = ixbeDex.My.MyProject.Forms.Form1
        If Not f.Visible Then
            f.Show()
            Pump(0.5)
        End If
        Return f
    End Function

    ''' <summary>The settings folder of the program, as Form1_Load makes it.</summary>
    ReadOnly Property Pfad As String
        Get
            Return ixbeDex.My.MyProject.Forms.Form1.Pfad
        End Get
    End Property
End Module
