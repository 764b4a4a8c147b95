Imports System.Reflection

''' <summary>
''' Tracks handed to the QuickTime stand-in, copied first from the iPhone into appDirectory.
''' </summary>
<Collection("5 Preview")>
Public Class PreviewTests
    Implements IClassFixture(Of ConnectedIPhone)

    ''' <summary>
    ''' Selects exactly one row, then invokes the protected ListView.OnItemActivate through
    ''' reflection, which raises ItemActivate as a double-click would. Rows are zero-based, so row 2
    ''' is the third track.
    ''' </summary>
    Private Shared Sub activate(ByVal list As ListView, ByVal row As Integer)
        list.SelectedItems.Clear()
        list.Items(row).Selected = True
        GetType(ListView).GetMethod("OnItemActivate", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Builds the "Artist - Song" text from the two now-playing labels, which is what the tests
    ''' compare.
    ''' </summary>
    Private Shared Function nowPlaying(ByVal form As PodRip) As String
        Return form.lbl_CurrentArtist.Text & " - " & form.lbl_CurrentSong.Text
    End Function

    <Fact>
    Public Sub Play_CopiesTheTrackIntoAppDirectoryAndHandsItToThePlayer()
        UI.Run(Sub()
                   Dim form As PodRip = TestProgram.MainForm()
                   ' With no row selected, Play is expected to start from the first row of the
                   ' list, Morning Light.
                   form.ListView2.SelectedItems.Clear()
                   form.btn_PlayPause.PerformClick()
                   Assert.Equal("The Larks - Morning Light", nowPlaying(form))
                   Assert.StartsWith(GlobalVars.appDirectory & "tempTrk", form.qtPlugin.URL)
                   Assert.EndsWith(".mp3", form.qtPlugin.URL)
                   ' The byte-for-byte comparison shows that the player's URL points at a copy of
                   ' the device's T0.mp3 in appDirectory, not at the device path.
                   Assert.Equal(File.ReadAllBytes(Path.Combine(TestProgram.DeviceFolder, "iTunes_Control", "Music", "F00", "T0.mp3")), File.ReadAllBytes(form.qtPlugin.URL))
                   Assert.True(form.qtPlugin.AutoPlay)
                   ' A double-click plays the row clicked.
                   activate(form.ListView2, 2)
                   Assert.Equal("DRM Band - Locked Groove", nowPlaying(form))
               End Sub)
    End Sub

    <Fact>
    Public Sub NextAndPrevious_WrapAroundTheList_AndTheEndOfATrackPlaysTheNext()
        UI.Run(Sub()
                   Dim form As PodRip = TestProgram.MainForm()
                   ' Row 11 is the last of the twelve tracks. Next therefore wraps to row 0, and
                   ' Previous from row 0 wraps back to row 11.
                   activate(form.ListView2, 11)
                   Assert.Equal("Filler - Song 11", nowPlaying(form))
                   form.btn_NextTrack.PerformClick()
                   Assert.Equal("The Larks - Morning Light", nowPlaying(form))
                   form.btn_PreviousTrack.PerformClick()
                   Assert.Equal("Filler - Song 11", nowPlaying(form))
                   form.btn_PreviousTrack.PerformClick()
                   Assert.Equal("Filler - Song 10", nowPlaying(form))
                   ' EndMovie acts as the end of the current track. After the two Previous clicks
                   ' that track is Song 10, so the next one, Song 11, is expected to start.
                   form.qtPlugin.EndMovie()
                   Assert.Equal("Filler - Song 11", nowPlaying(form))
                   ' Earlier temp copies that the player no longer holds are reused, not piled up.
                   Assert.Contains(Path.GetFileName(form.qtPlugin.URL), {"tempTrk.mp3", "tempTrk1.mp3"})
               End Sub)
    End Sub

    <Fact>
    Public Sub VideoPreviewTab_ListsTheVideos_AndPlaysOnlyUnprotectedOnes()
        UI.Run(Sub()
                   Dim form As PodRip = TestProgram.MainForm()
                   form.TabControl1.SelectTab(form.tab_VideoPreview)
                   ' Column 1 of each row holds the name. Only the two video tracks of the twelve
                   ' are listed on this tab.
                   Assert.Equal({"Clip One", "Secret Movie"}, form.listView_VideoPreview.Items.Cast(Of ListViewItem).Select(Function(row) row.SubItems(1).Text).ToArray())
                   ' The protected video is copied but not handed to the player.
                   activate(form.listView_VideoPreview, 1)
                   Assert.Equal("Studio - Secret Movie", nowPlaying(form))
                   ' The URL stays empty, so the protected video never reached the player,
                   ' although its labels were still updated.
                   Assert.Equal("", form.QTPlugin3.URL)
                   activate(form.listView_VideoPreview, 0)
                   Assert.Equal("Video Star - Clip One", nowPlaying(form))
                   ' The video copy keeps the .m4v extension of its source file T3.m4v.
                   Assert.Equal(GlobalVars.appDirectory & "tempTrk.m4v", form.QTPlugin3.URL)
                   Assert.Equal(File.ReadAllBytes(Path.Combine(TestProgram.DeviceFolder, "iTunes_Control", "Music", "F00", "T3.m4v")), File.ReadAllBytes(form.QTPlugin3.URL))
                   ' Switching back to Summary leaves the form on the tab the other tests start
                   ' from.
                   form.TabControl1.SelectTab(form.tab_Summary)
               End Sub)
    End Sub

End Class
