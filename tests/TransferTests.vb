''' <summary>
''' Checked tracks copied from the device, named by the pattern, imported into iTunes and
''' its titled playlist, as an unregistered copy (the program's own state: nothing registers it).
''' Each test gets the device plugged in afresh.
''' </summary>
<Collection("4 Transfer")>
Public Class TransferTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance of the class for each test. Building the device here and
    ''' disposing it in Dispose therefore plugs it in afresh every time.
    ''' </summary>
    Private ReadOnly device As ConnectedIPhone
    ''' <summary>
    ''' Now.Ticks gives each test its own destination folder, so copied() sees only that test's
    ''' files.
    ''' </summary>
    Private ReadOnly destination As String = Path.Combine(TestProgram.Destination, CStr(Now.Ticks))

    Public Sub New()
        device = New ConnectedIPhone()
        UI.Run(Sub()
                   Settings.destinationSavePath = destination
                   ' Under this pattern, Morning Light by The Larks, album Dawn, track 1, becomes
                   ' The Larks\Dawn\01 Morning Light.mp3.
                   Settings.fileSaveStructure = "%a\%b\%n %t"
                   Settings.shouldImportTracksToItunes = True
                   Settings.shouldAddTracksToPlaylistsInItunes = True
               End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        UI.Run(Sub()
                   ' The reminder and status dialogs are closed before the device is unplugged.
                   ' ToArray takes a copy first, because closing a form changes
                   ' Application.OpenForms.
                   For Each openForm As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Name = "DLG_RegisterNow" OrElse f.Name = "DLG_TransferStatus").ToArray()
                       openForm.Close()
                   Next
               End Sub)
        device.Dispose()
    End Sub

    ''' <summary>
    ''' Checks the rows named, presses Initiate Transfer and waits for the Transfer Complete
    ''' dialog; returns its text.
    ''' </summary>
    Private Shared Function transfer(ByVal form As PodRip, ByVal playlistTitle As String, ByVal ParamArray rows As Integer()) As String
        ' Every row's check is set explicitly, so checks left from earlier tests are cleared and
        ' only the given zero-based indexes stay checked.
        For Each row As ListViewItem In form.ListView2.Items
            row.Checked = rows.Contains(row.Index)
        Next
        form.TextBox5.Text = playlistTitle
        UI.DialogsShown.Clear()
        form.btn_Transfer.PerformClick()
        ' The completion dialog is modal, so the answerer notes and cancels it. Its text is then
        ' read from the default instance, which still holds it.
        UI.WaitFor(Function() UI.DialogsShown.Contains("DLG_TransferComplete"))
        Return PodToPC.My.MyProject.Forms.DLG_TransferComplete.TextBox1.Text
    End Function

    Private Function copied() As String()
        If Not Directory.Exists(destination) Then Return New String() {}
        ' Adding 1 to destination.Length also strips the separator after the folder. The relative
        ' paths are sorted, so comparisons do not depend on the order of the file system.
        Return Directory.GetFiles(destination, "*", SearchOption.AllDirectories).Select(Function(f) f.Substring(destination.Length + 1)).OrderBy(Function(f) f).ToArray()
    End Function

    <Fact>
    Public Sub Transfer_CopiesCheckedTracksIntoITunesAndItsTitledPlaylist()
        UI.Run(Sub()
                   Dim form As PodRip = TestProgram.MainForm()
                   ' Rows 0, 1 and 5 are Morning Light, Harbour Song and Evening Tide. In sorted
                   ' order, Sea Shanty Crew comes before The Larks.
                   Dim text As String = transfer(form, "My Mix", 0, 1, 5)
                   Assert.Equal({"Sea Shanty Crew/Tides/02 Harbour Song.m4a", "The Larks/Dawn/01 Morning Light.mp3", "The Larks/Dusk/12 Evening Tide.mp3"}, copied())
                   Assert.Equal(File.ReadAllBytes(Path.Combine(TestProgram.DeviceFolder, "iTunes_Control", "Music", "F00", "T0.mp3")), File.ReadAllBytes(Path.Combine(destination, "The Larks", "Dawn", "01 Morning Light.mp3")))
                   Assert.Contains("--- 3 iPod tracks transferred", text)
                   Assert.Contains("--- 0 tracks failed", text)
                   Dim playlist As iTunesLib.IITPlaylist = GlobalVars.iTApp.LibrarySource.Playlists.ItemByName("My Mix")
                   Assert.Equal(3, playlist.Tracks.Count)
                   Assert.Equal(Path.Combine(destination, "The Larks", "Dawn", "01 Morning Light.mp3"), playlist.Tracks(1).Location)
                   Assert.Equal({8, 8, 8}, {form.ListView2.Items(0).ImageIndex, form.ListView2.Items(1).ImageIndex, form.ListView2.Items(5).ImageIndex})
                   ' A completed transfer is expected to clear the checks on the rows it copied.
                   Assert.Empty(form.ListView2.CheckedItems)
                   Assert.True(GlobalVars.ipod1.musicLib(0).isTransfered)
                   ' An unregistered copy is reminded after each transfer.
                   Assert.NotNull(UI.OpenForm("DLG_RegisterNow"))
               End Sub)
    End Sub

    <Fact>
    Public Sub FileNames_FollowThePatternsRules()
        UI.Run(Sub()
                   Dim form As PodRip = TestProgram.MainForm()
                   ' Track 6 traces the rules. "Mr. Big: Who?*" loses its '.', ':', '?' and '*',
                   ' and "AC/DC" loses its '/'. The album is cut to its first 35 characters, "An
                   ' Album Title Far Longer Than Thir", and track number 0 leaves the number
                   ' empty, which gives " Mr Big Who".
                   Settings.fileSaveStructure = "%g\%a - %b\%n %t"
                   With GlobalVars.ipod1.musicLib(6)
                       .Name = "Mr. Big: Who?*"
                       .Artist = "AC/DC"
                       .Album = "An Album Title Far Longer Than Thirty-Five Chars"
                       .TrackNumberInAlbum = 0
                   End With
                   ' Tracks 7, 8 and 9 share a name and number, so the same file name comes up
                   ' three times. The second and third copies get 1 and 2 added before the
                   ' extension.
                   For Each twin As Integer In {7, 8, 9}
                       GlobalVars.ipod1.musicLib(twin).Name = "Twin"
                       GlobalVars.ipod1.musicLib(twin).TrackNumberInAlbum = 3
                   Next
                   transfer(form, "Names", 0, 5, 6, 7, 8, 9)
                   Assert.Equal({"Jazz/ACDC - An Album Title Far Longer Than Thir/ Mr Big Who.mp3",
                                 "Jazz/Filler - Dusk/03 Twin.mp3", "Jazz/Filler - Dusk/03 Twin1.mp3", "Jazz/Filler - Dusk/03 Twin2.mp3",
                                 "Pop/The Larks - Dawn/01 Morning Light.mp3", "Pop/The Larks - Dusk/12 Evening Tide.mp3"}, copied())
               End Sub)
    End Sub

    <Fact>
    Public Sub Unregistered_CopiesTheCheckedTracksOfTheFirstTenRowsOnly()
        UI.Run(Sub()
                   Dim form As PodRip = TestProgram.MainForm()
                   ' All twelve rows are checked, but an unregistered copy transfers only the
                   ' checked tracks among the first ten rows. Song 10 and Song 11 stay checked.
                   Dim text As String = transfer(form, "All", Enumerable.Range(0, 12).ToArray())
                   Assert.Equal(10, copied().Length)
                   Assert.Contains("--- 10 iPod tracks transferred", text)
                   Assert.DoesNotContain(copied(), Function(f) f.Contains("Song 10") OrElse f.Contains("Song 11"))
                   Assert.Equal(2, form.ListView2.CheckedItems.Count)
                   Assert.False(Settings.isRegistered)
               End Sub)
    End Sub

    <Fact>
    Public Sub Cancel_StopsTheCopyBeforeTheNextTrack()
        UI.Run(Sub()
                   Dim form As PodRip = TestProgram.MainForm()
                   ' Cancel is pressed on the shown DLG_TransferStatus before the transfer starts,
                   ' and the copy is expected to stop before the first track.
                   PodToPC.My.MyProject.Forms.DLG_TransferStatus.Show()
                   PodToPC.My.MyProject.Forms.DLG_TransferStatus.btn_Cancel.PerformClick()
                   Dim text As String = transfer(form, "Cancelled", 0, 1)
                   Assert.Empty(copied())
                   Assert.Contains("--- 0 iPod tracks transferred", text)
               End Sub)
    End Sub

    <Fact>
    Public Sub MissingSourceFile_IsCountedAsNotCopied()
        UI.Run(Sub()
                   Dim form As PodRip = TestProgram.MainForm()
                   ' Deleting Harbour Song's source file T1.m4a makes that track fail, while
                   ' Morning Light is still copied.
                   File.Delete(Path.Combine(TestProgram.DeviceFolder, "iTunes_Control", "Music", "F01", "T1.m4a"))
                   Dim text As String = transfer(form, "Lost", 0, 1)
                   Assert.Equal({"The Larks/Dawn/01 Morning Light.mp3"}, copied())
                   Assert.Contains("--- 1 tracks failed to transfer", text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Transfer_IsRefusedWithNothingCheckedOrWithoutAPlaylistTitle()
        UI.Run(Sub()
                   Dim form As PodRip = TestProgram.MainForm()
                   ' Two refusals are checked. With nothing checked, Transfer opens
                   ' NoTracksChecked; with a row checked but an empty title, it opens
                   ' PlaylistTitleRequired. Both stay open until the test closes them at the end.
                   form.btn_Transfer.PerformClick()
                   Assert.NotNull(UI.OpenForm("NoTracksChecked"))
                   form.ListView2.Items(0).Checked = True
                   form.TextBox5.Text = ""
                   form.btn_Transfer.PerformClick()
                   Assert.NotNull(UI.OpenForm("PlaylistTitleRequired"))
                   Assert.Empty(copied())
                   UI.OpenForm("NoTracksChecked").Close()
                   UI.OpenForm("PlaylistTitleRequired").Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub AutomaticTransfer_Unregistered_ShowsRegisterAndCopiesNothing()
        UI.Run(Sub()
                   Dim form As PodRip = TestProgram.MainForm()
                   form.btn_AutoTransfer.PerformClick()
                   UI.WaitFor(Function() UI.OpenForm("DLG_RegisterNow") IsNot Nothing)
                   Assert.True(PodToPC.My.MyProject.Forms.DLG_RegisterNow.btn_Close.Enabled)
                   Assert.Null(UI.OpenForm("DLG_TransferStatus"))
                   ' The pause and the pumped messages give any copy that might have started time
                   ' to write files before the destination is checked for emptiness.
                   Threading.Thread.Sleep(500)
                   Application.DoEvents()
                   Assert.Empty(copied())
               End Sub)
    End Sub

End Class
