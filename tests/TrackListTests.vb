Imports System.Reflection

''' <summary>
''' Browsing a playlist, the Show: boxes and the search, checking and sorting.
''' </summary>
<Collection("3 Track list")>
Public Class TrackListTests
    Implements IClassFixture(Of ConnectedIPhone)

    ''' <summary>
    ''' The master list shown with every Show: box checked, nothing searched or checked.
    ''' </summary>
    Private Shared Function showMasterList() As PodRip
        Dim form As PodRip = TestProgram.MainForm()
        ' All six Show: boxes are turned on, so no kind of track is filtered out. Tests that turn
        ' one box off start from this state.
        For Each box As CheckBox In {form.checkBox_Music, form.checkBox_Video, form.checkBox_Protected, form.checkBox_Unprotected, form.checkBox_Transfered, form.checkBox_inItunes}
            box.Checked = True
        Next
        ' The checks are stored on the tracks and survive refiltering. Clearing isChecked
        ' therefore removes checks left by earlier tests.
        For Each track As PodMusicTrack In GlobalVars.ipod1.musicLib
            track.isChecked = False
        Next
        form.tbox_Search.Text = ""
        ' The search text is applied by timer_SearchText. Waiting until the timer stops makes sure
        ' the cleared search has taken effect before the list is read.
        UI.WaitFor(Function() Not form.timer_SearchText.Enabled)
        ' Selecting the first playlist and then the root node forces a change of selection. The
        ' master list is therefore rebuilt even when the root was already selected.
        form.TreeView1.SelectedNode = form.TreeView1.Nodes(0).Nodes(0)
        form.TreeView1.SelectedNode = form.TreeView1.Nodes(0)
        Return form
    End Function

    ''' <summary>
    ''' Column 1 holds the track name, and the array keeps the list's display order.
    ''' </summary>
    Private Shared Function names(ByVal form As PodRip) As String()
        Return form.ListView2.Items.Cast(Of ListViewItem).Select(Function(row) row.SubItems(1).Text).ToArray()
    End Function

    <Fact>
    Public Sub ChoosingAPlaylist_ListsItsTracks()
        UI.Run(Sub()
                   Dim form As PodRip = showMasterList()
                   form.TreeView1.SelectedNode = form.TreeView1.Nodes(0).Nodes(0)
                   Assert.Equal({"Morning Light", "Locked Groove", "Clip One"}, names(form))
                   ' The first nine columns of row 0 are compared in order. Column 13, checked
                   ' next, holds the album.
                   Assert.Equal({"1", "Morning Light", "The Larks", "3:05", "Pop", "MPEG audio file", "4 of 5", "0.3", "0"}, form.ListView2.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(9).Select(Function(s) s.Text).ToArray())
                   Assert.Equal("Dawn", form.ListView2.Items(0).SubItems(13).Text)
                   Assert.Equal({"Road Trip", "Road Trip"}, {form.lbl_PlaylistName.Text, form.TextBox5.Text})
                   ' The label totals the time and size of this playlist's three rows only, not
                   ' those of the whole library.
                   Assert.Equal("3 tracks,  11:25 total time,  0.9 MB", form.lbl_tracksTimeSize.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ShowBoxes_EachLeavesOutItsKind()
        UI.Run(Sub()
                   Dim form As PodRip = showMasterList()
                   ' Of the twelve tracks, two are videos and two are protected. Turning Music off
                   ' leaves the 2 videos, turning Video off leaves 10, and turning Protected off
                   ' removes Locked Groove and Secret Movie, which also leaves 10.
                   Assert.Equal(12, form.ListView2.Items.Count)
                   form.checkBox_Music.Checked = False
                   Assert.Equal({"Clip One", "Secret Movie"}, names(form))
                   form.checkBox_Music.Checked = True
                   form.checkBox_Video.Checked = False
                   Assert.Equal(10, form.ListView2.Items.Count)
                   form.checkBox_Video.Checked = True
                   form.checkBox_Protected.Checked = False
                   Assert.DoesNotContain("Locked Groove", names(form))
                   Assert.Equal(10, form.ListView2.Items.Count)
                   form.checkBox_Protected.Checked = True
                   form.checkBox_Unprotected.Checked = False
                   Assert.Equal({"Locked Groove", "Secret Movie"}, names(form))
                   form.checkBox_Unprotected.Checked = True
                   ' musicLib(0) is Morning Light and musicLib(1) is Harbour Song. The flags are
                   ' reset at the end, so later tests see them cleared.
                   GlobalVars.ipod1.musicLib(0).isTransfered = True
                   GlobalVars.ipod1.musicLib(1).isAlreadyOnPC = True
                   form.checkBox_Transfered.Checked = False
                   Assert.DoesNotContain("Morning Light", names(form))
                   Assert.Contains("Harbour Song", names(form))
                   ' With In iTunes also off, Harbour Song, which is marked as already on the PC,
                   ' is hidden too.
                   form.checkBox_inItunes.Checked = False
                   Assert.DoesNotContain("Harbour Song", names(form))
                   GlobalVars.ipod1.musicLib(0).isTransfered = False
                   GlobalVars.ipod1.musicLib(1).isAlreadyOnPC = False
               End Sub)
    End Sub

    <Fact>
    Public Sub Search_MatchesNameArtistAlbumOrGenreIgnoringCase_AndClearingShowsAll()
        UI.Run(Sub()
                   Dim form As PodRip = showMasterList()
                   ' Each pair is a search term and the comma-joined names it should list, in
                   ' order. The upper-case "VAULT" shows that case is ignored.
                   For Each search As String() In {New String() {"larks", "Morning Light,Evening Tide"}, New String() {"harbour", "Harbour Song"}, New String() {"VAULT", "Locked Groove"}, New String() {"drama", "Secret Movie"}}
                       form.tbox_Search.Text = search(0)
                       ' Each search goes through the same timer, so the test waits for it before
                       ' reading the rows.
                       UI.WaitFor(Function() Not form.timer_SearchText.Enabled)
                       Assert.Equal(search(1).Split(","c), names(form))
                   Next
                   form.tbox_Search.Text = ""
                   UI.WaitFor(Function() Not form.timer_SearchText.Enabled)
                   Assert.Equal(12, form.ListView2.Items.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub CheckAll_ChecksEveryRowShown_AndTheMenusDoTheSame()
        UI.Run(Sub()
                   Dim form As PodRip = showMasterList()
                   form.checkBox_Video.Checked = False
                   ' With videos hidden, Check All checks only the 10 rows shown, and the label
                   ' totals only those.
                   form.checkBox_checkAll.Checked = True
                   Assert.Equal(10, form.ListView2.CheckedItems.Count)
                   Assert.Equal("Uncheck All Tracks Currently Shown", form.checkBox_checkAll.Text)
                   Assert.Equal("( 10 tracks / 33:39 total time / 3.4 MB )", form.lbl_CheckedTracksInfo.Text)
                   ' The checks stay with the tracks when the list is filtered again.
                   form.checkBox_Video.Checked = True
                   Assert.Equal(10, form.ListView2.CheckedItems.Count)
                   form.checkBox_checkAll.Checked = False
                   Assert.Empty(form.ListView2.CheckedItems)
                   Assert.Equal("Check All Tracks Currently Shown", form.checkBox_checkAll.Text)

                   ' The menu item checks all 12 rows now shown and also ticks the check-all box.
                   form.SelectAllToolStripMenuItem.PerformClick()
                   Assert.Equal(12, form.ListView2.CheckedItems.Count)
                   Assert.True(form.checkBox_checkAll.Checked)
                   form.UncheckAllShownToolStripMenuItem.PerformClick()
                   Assert.Empty(form.ListView2.CheckedItems)

                   ' Rows 1 and 2 are Harbour Song and Locked Groove. Both are selected before
                   ' Check Selected is raised.
                   form.ListView2.Items(1).Selected = True
                   form.ListView2.Items(2).Selected = True
                   rightClickMenu(form, form.checkSelected)
                   Assert.Equal({"Harbour Song", "Locked Groove"}, form.ListView2.CheckedItems.Cast(Of ListViewItem).Select(Function(row) row.SubItems(1).Text).ToArray())
                   ' Deselecting row 1 leaves only row 2 selected. Uncheck Selected then clears
                   ' Locked Groove and keeps Harbour Song checked.
                   form.ListView2.Items(1).Selected = False
                   rightClickMenu(form, form.unCheckSelected)
                   Assert.Equal({"Harbour Song"}, form.ListView2.CheckedItems.Cast(Of ListViewItem).Select(Function(row) row.SubItems(1).Text).ToArray())
                   form.ListView2.Items(2).Selected = False
                   ' The last check and selection are cleared, so the next test starts from an
                   ' unchecked list.
                   form.ListView2.Items(1).Checked = False
               End Sub)
    End Sub

    <Fact>
    Public Sub CheckAllNewTracks_LeavesOutTransferredTracksAndTracksInITunes()
        UI.Run(Sub()
                   Dim form As PodRip = showMasterList()
                   ' Of the twelve tracks, the transferred one and the one already on the PC are
                   ' left out. The list is filtered to the 10 new tracks, and all 10 are checked.
                   GlobalVars.ipod1.musicLib(0).isTransfered = True
                   GlobalVars.ipod1.musicLib(1).isAlreadyOnPC = True
                   form.TransferAllNewSongsToolStripMenuItem.PerformClick()
                   Assert.Equal(10, form.ListView2.CheckedItems.Count)
                   Assert.Equal(10, form.ListView2.Items.Count)
                   Assert.DoesNotContain("Morning Light", names(form))
                   Assert.DoesNotContain("Harbour Song", names(form))
                   Assert.StartsWith("( 10 tracks / ", form.lbl_CheckedTracksInfo.Text)
                   GlobalVars.ipod1.musicLib(0).isTransfered = False
                   GlobalVars.ipod1.musicLib(1).isAlreadyOnPC = False
                   ' Unticking the box clears the 10 checks, so the next test does not inherit
                   ' them.
                   form.checkBox_checkAll.Checked = False
               End Sub)
    End Sub

    ''' <summary>
    ''' Raises ItemClicked on ListView2RightClickMenu through the protected OnItemClicked, as if the
    ''' item had been chosen from the open context menu.
    ''' </summary>
    Private Shared Sub rightClickMenu(ByVal form As PodRip, ByVal item As ToolStripItem)
        GetType(ToolStrip).GetMethod("OnItemClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.ListView2RightClickMenu, {New ToolStripItemClickedEventArgs(item)})
    End Sub

    ''' <summary>
    ''' Raises ColumnClick on ListView2 with the column's index through the protected OnColumnClick.
    ''' </summary>
    Private Shared Sub clickColumn(ByVal form As PodRip, ByVal column As ColumnHeader)
        GetType(ListView).GetMethod("OnColumnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.ListView2, {New ColumnClickEventArgs(column.Index)})
    End Sub

    <Fact>
    Public Sub ColumnClick_SortsByThatColumn_AndAgainReverses()
        UI.Run(Sub()
                   Dim form As PodRip = showMasterList()
                   ' The first click sorts names ascending, so "Clip One" comes first. The second
                   ' click reverses the order, and "Song 9" comes first because text order puts it
                   ' after "Song 10" and "Song 11".
                   clickColumn(form, form.columnName)
                   Assert.Equal("Clip One", names(form).First())
                   clickColumn(form, form.columnName)
                   Assert.Equal("Song 9", names(form).First())
                   ' Time sorts by the length, not by the text ("1:02:05" is the longest).
                   clickColumn(form, form.columnTime)
                   Assert.Equal({"Morning Light", "Secret Movie"}, {names(form).First(), names(form).Last()})
                   clickColumn(form, form.columnTime)
                   Assert.Equal("Secret Movie", names(form).First())
                   ' The sorter is cleared so later tests see the list in its unsorted order.
                   form.ListView2.ListViewItemSorter = Nothing
               End Sub)
    End Sub

End Class
