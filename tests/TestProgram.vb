Imports System.Threading
Imports Xunit.Abstractions
Imports Xunit.Sdk

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: TestCollectionOrderer("PodToPC.Tests.ByNameOrderer", "PodToPC.Tests")>

''' <summary>
''' Runs the test classes one after another, in the order of their collection names, so the
''' program's start comes first and its exit last.
''' </summary>
Public Class ByNameOrderer
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(ByVal testCollections As IEnumerable(Of ITestCollection)) As IEnumerable(Of ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return testCollections.OrderBy(Function(c) c.DisplayName)
    End Function
End Class

''' <summary>
''' Runs test code on one UI thread, as the program runs: VB's default form instances (PodRip,
''' DLG_TransferStatus...) belong to the thread that uses them. A modal dialog that opens meanwhile,
''' on any thread, is noted in DialogsShown and closed with Cancel, or handed to its entry in
''' DialogActions, which answers it as a user would.
''' </summary>
Friend Module UI
    Private host As Form
    Private ReadOnly answered As New List(Of Form)
    Public ReadOnly DialogsShown As New List(Of String)
    Public ReadOnly DialogActions As New Dictionary(Of String, Action(Of Form))

    Public Sub Run(ByVal action As Action)
        If host Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            Dim uiThread As New Thread(Sub()
                                           host = New Form()
                                           Dim handle As IntPtr = host.Handle
                                           Dim answerer As New Windows.Forms.Timer()
                                           answerer.Interval = 100
                                           AddHandler answerer.Tick, AddressOf answerDialogs
                                           answerer.Start()
                                           ready.Set()
                                           Application.Run()
                                       End Sub)
            uiThread.IsBackground = True
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
            ' A thread that dies before it is ready (no X display) fails the test instead of hanging it.
            Do Until ready.WaitOne(100)
                If Not uiThread.IsAlive Then Throw New InvalidOperationException("the UI thread could not start; see README on -noreset")
            Loop
        End If
        Dim failure As Exception = Nothing
        host.Invoke(New MethodInvoker(Sub()
                                          Try
                                              action()
                                          Catch ex As Exception
                                              failure = ex
                                          End Try
                                      End Sub))
        If failure IsNot Nothing Then Throw failure
    End Sub

    Private Sub answerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        ' A dialog hidden again may be shown again (default instances are).
        answered.RemoveAll(Function(f) Not f.Visible)
        For Each openForm As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If openForm.Modal AndAlso openForm.Visible AndAlso Not answered.Contains(openForm) Then
                answered.Add(openForm)
                DialogsShown.Add(openForm.Name)
                Dim dialog As Form = openForm
                If DialogActions.ContainsKey(dialog.Name) Then
                    Dim action As Action(Of Form) = DialogActions(dialog.Name)
                    dialog.BeginInvoke(New MethodInvoker(Sub() action(dialog)))
                Else
                    dialog.BeginInvoke(New MethodInvoker(Sub() dialog.DialogResult = DialogResult.Cancel))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lets the UI thread work (invokes from other threads, timers) until the condition holds.
    ''' </summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 30)
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > deadline Then Throw New TimeoutException("condition not met in " & seconds & " s")
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    Public Function OpenForm(ByVal name As String) As Form
        Return Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Name = name AndAlso f.Visible)
    End Function
End Module

''' <summary>
''' The program as its start makes it, with the stand-ins pointed at this test run's folders.
''' </summary>
Friend Module TestProgram
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "PodToPC.Tests." & Process.GetCurrentProcess().Id)
    Public ReadOnly LibraryXML As String = Path.Combine(Folder, "iTunes", "iTunes Music Library.xml")
    Public ReadOnly DeviceFolder As String = Path.Combine(Folder, "device")
    Public ReadOnly Destination As String = Path.Combine(Folder, "transferred")

    Public ReadOnly Property Settings As PodToPC.My.MySettings
        Get
            Return PodToPC.My.MySettings.Default
        End Get
    End Property

    ''' <summary>
    ''' The default instance PodRip, shown so its Load has run. Call inside UI.Run.
    ''' </summary>
    Public Function MainForm() As PodRip
        Environment.SetEnvironmentVariable("ITUNES_LIBRARY_XML", LibraryXML)
        Environment.SetEnvironmentVariable("PODPHONE2_DEVICE_DIR", DeviceFolder)
        Dim form As PodRip = PodToPC.My.MyProject.Forms.PodRip
        If Not form.Visible Then form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Plugs in a device built by build (in a folder beside DeviceFolder, then moved there whole) and
    ''' waits until its database has been read.
    ''' </summary>
    Public Sub ConnectDevice(ByVal build As Action(Of String))
        Dim staging As String = DeviceFolder & ".new"
        If Directory.Exists(staging) Then Directory.Delete(staging, True)
        build(staging)
        Directory.Move(staging, DeviceFolder)
        UI.WaitFor(Function() GlobalVars.iPodisLoaded AndAlso MainForm().TreeView1.Nodes.Count > 0)
    End Sub

    Public Sub DisconnectDevice()
        If Directory.Exists(DeviceFolder) Then Directory.Delete(DeviceFolder, True)
        UI.WaitFor(Function() Not GlobalVars.iPodisLoaded)
    End Sub
End Module

''' <summary>
''' An iPhone with older firmware and the twelve mixed tracks, plugged in for a test class.
''' </summary>
Public Class ConnectedIPhone
    Implements IDisposable

    Public ReadOnly Tracks As List(Of TestTrack) = DeviceBuilder.MixedTracks()

    Public Sub New()
        UI.Run(Sub()
                   TestProgram.MainForm()
                   TestProgram.ConnectDevice(Sub(folder) DeviceBuilder.WriteIPhone(folder, Tracks, False))
               End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        UI.Run(AddressOf TestProgram.DisconnectDevice)
    End Sub
End Class
