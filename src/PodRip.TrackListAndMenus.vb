' Drives the main form's track list and menus. The search box, the filter boxes and the check-all
' box all rebuild ListView2 from fullList through Search_Specific_Text, which also recomputes the
' totals shown in two labels; column clicks sort the rows, and menu items open dialogs, web pages
' and the transfer. Typing is debounced by a timer that counts ticks and runs the search only
' after five quiet ticks. Form fields such as totalCheckedPlayTime, totalCheckedSize,
' userSelectedAll, showAllItems_MusicAndVideos and dontProcFunc carry state between handlers and
' stop events from triggering each other. Transfer progress, device removal and registration can
' arrive off the UI thread and are passed to it with Invoke before any control is touched.
#Region "Imports"

Imports System.IO
Imports System.Environment
Imports Microsoft.Win32
Imports System.Security.AccessControl
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports iTunesLib
Imports System.Threading

#End Region

Partial Public Class PodRip
    Inherits System.Windows.Forms.Form

#Region "searchbox and search button"

#Region "Search TextBox Timer That Calls PerformSearch To Check For Duplicate Of Timer"
    'search_CheckCounter changes to dtermine the amount of timer ticks that've occured 
    Private Sub CheckTimerRoutine(ByVal sender As Object, ByVal e As System.EventArgs) Handles timer_SearchText.Tick
        ' Every text change resets this counter to zero, so the count only reaches five after five
        ' ticks in a row with no typing.
        search_CheckCounter = search_CheckCounter + 1

        ' On the fifth tick the timer is stopped, so it stays idle until tbox_Search_TextChanged
        ' starts it again.
        If search_CheckCounter = 5 Then
            TabControl1.SelectTab(tab_Songs)
            search_CheckCounter = 0
            timer_SearchText.Stop()
            timer_SearchText.Enabled = False

            ' With an empty box the check-all handler is called directly; it applies the box's
            ' current state to the shown rows and then rebuilds the list itself.
            If tbox_Search.Text <> "" Then
                Search_Specific_Text()
            Else
                checkBox_checkAll_CheckedChanged()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Rebuilds ListView2 from nothing on every call. The checked totals are zeroed here and summed
    ''' again from the track flags, so callers never need to adjust them incrementally.
    ''' </summary>
    Private Sub Search_Specific_Text()
        clickCount = 0
        TabControl1.SelectTab(tab_Songs)
        ListView2.Items.Clear()
        Dim countItems As Integer = 0
        totalCheckedPlayTime = 0
        totalCheckedSize = 0
        ' Both the search text and each field are upper-cased, so matching ignores case.
        Dim matchText As String = tbox_Search.Text.ToUpper
        Dim showTotalTimeInSeconds, showTotalSize As Long
        For i = 0 To fullList.Items.Count - 1
            Dim track As PodMusicTrack = fullList.Items.Item(i).Tag
            ' A row is hidden when any of its flags has its filter box cleared; for example, a
            ' protected music track disappears if either Music or Protected is unchecked. Only
            ' when the whole Or chain is False is the text tested against name, artist, album and
            ' genre, and one match is enough.
            If ((track.isMusic = True And checkBox_Music.Checked = False) Or _
                    (track.isVideo = True And checkBox_Video.Checked = False) Or _
                    (track.isTransfered = True And checkBox_Transfered.Checked = False) Or _
                    (track.isAlreadyOnPC = True And checkBox_inItunes.Checked = False) Or _
                    (track.isProtected = True And checkBox_Protected.Checked = False) Or _
                    (track.isProtected = False And checkBox_Unprotected.Checked = False)) = False _
                        AndAlso (track.Name.ToUpper.Contains(matchText) Or track.Artist.ToUpper.Contains(matchText) _
                            Or track.Album.ToUpper.Contains(matchText) Or track.Genre.ToUpper.Contains(matchText)) Then

                countItems = countItems + 1
                Dim trackRow As ListViewItem
                ' A ListViewItem can belong to only one ListView at a time, so a copy is added and
                ' the fullList row stays where it is.
                trackRow = copyOfRow(fullList.Items(i))
                trackRow.Text = countItems 'necessary because playlist number may not be sequential
                showTotalTimeInSeconds = showTotalTimeInSeconds + track.timeInSeconds
                showTotalSize = showTotalSize + track.Size
                ' The check state lives on the track object that both rows share, so a rebuild
                ' restores each row's check mark from isChecked.
                If trackRow.Tag.isChecked Then
                    trackRow.Checked = True
                    totalCheckedPlayTime = totalCheckedPlayTime + trackRow.Tag.timeInSeconds
                    totalCheckedSize = totalCheckedSize + trackRow.Tag.Size
                Else
                    trackRow.Checked = False
                End If
                If trackRow.Tag.isTransfered Then
                    ' Image 8 is the same icon that song_ItemTransfered puts on a track once it
                    ' has been copied.
                    trackRow.ImageIndex = 8
                End If
                ' Count is read before the Add, so the rows at zero-based positions 1, 3, 5… get
                ' the lavender stripe.
                If ListView2.Items.Count Mod 2 = 1 Then
                    trackRow.BackColor = Color.Lavender
                End If
                ListView2.Items.Add(trackRow)
            End If
        Next
        Dim totaltimesearchpage, totaltimeinmilliseconds As Long
        ' Totals are kept in seconds and converted for millisToTime; for example, three tracks of
        ' 200 s give 600 s, which becomes 600000 ms.
        totaltimesearchpage = showTotalTimeInSeconds * 1000
        totaltimeinmilliseconds = totalCheckedPlayTime * 1000

        ' Sizes are divided by 1000 and rounded to one decimal for the MB figure; a total of 52345
        ' is shown as 52.3.
        lbl_tracksTimeSize.Text = ListView2.Items.Count & " tracks,  " & millisToTime(totaltimesearchpage) & " total time,  " & Math.Round(showTotalSize / 1000, 1) & " MB"
        lbl_CheckedTracksInfo.Text = "( " & ListView2.CheckedItems.Count & " tracks / " & millisToTime(totaltimeinmilliseconds) & " total time / " & Math.Round(totalCheckedSize / 1000, 1) & " MB )"
    End Sub

    ''' <summary>
    ''' A copy of a fullList row for ListView2. Mono's ListViewItem.Clone leaves the copy's sub-items
    ''' tied to the original row, and ListView2 then draws none of them.
    ''' </summary>
    Private Function copyOfRow(ByVal row As ListViewItem) As ListViewItem
        ' Every sub-item text is copied in order, so the copy's columns line up with fullList's,
        ' including the hidden copies that sorting uses.
        Dim texts(row.SubItems.Count - 1) As String
        For i = 0 To texts.Length - 1
            texts(i) = row.SubItems(i).Text
        Next
        Dim copy As New ListViewItem(texts, row.ImageIndex)
        ' Tag is assigned by reference, not copied, so checking a row in ListView2 changes the
        ' same track that fullList's row holds.
        copy.Tag = row.Tag
        copy.Checked = row.Checked
        Return copy
    End Function

    Private Sub tbox_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbox_Search.TextChanged
        ' Each key press starts the pause count again.
        search_CheckCounter = 0
        ' Start on a timer that is already running just keeps it running; resetting the counter is
        ' what restarts the five-tick wait.
        timer_SearchText.Start()
    End Sub

    Private Sub showCheckBoxes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkBox_Music.CheckedChanged, checkBox_Video.CheckedChanged, checkBox_Transfered.CheckedChanged, checkBox_inItunes.CheckedChanged, checkBox_Protected.CheckedChanged, checkBox_Unprotected.CheckedChanged
        ' The designer sets these boxes before any device is read; there is no list to filter then.
        If Not showAllItems_MusicAndVideos AndAlso GlobalVars.iPodisLoaded Then
            Search_Specific_Text()
        End If
    End Sub

    ''' <summary>
    ''' Checks or unchecks every row shown as the box says, then shows the playlist's tracks again
    ''' for the search text (all of them when it is empty).
    ''' </summary>
    Private Sub checkBox_checkAll_CheckedChanged() Handles checkBox_checkAll.CheckedChanged
        ' userSelectedAll is set by menu code that changes this box itself; the handler then
        ' returns, and the caller's own loop sets the rows.
        If userSelectedAll Then
            Exit Sub
        End If
        For a = 0 To ListView2.Items.Count - 1
            ' Only the track flags are set here. The visible check marks follow when
            ' Search_Specific_Text rebuilds the rows from those flags.
            ListView2.Items(a).Tag.isChecked = checkBox_checkAll.Checked
        Next
        If checkBox_checkAll.Checked Then
            checkBox_checkAll.Text = "Uncheck All Tracks Currently Shown"
        Else
            checkBox_checkAll.Text = "Check All Tracks Currently Shown"
        End If
        Search_Specific_Text()
    End Sub

    Private Function millisToTime(ByVal millis As Long) As String
        ' All time labels in this class send milliseconds through this one helper.
        Return DBScanner.getTime(millis)
    End Function
#End Region
#End Region

#Region "Sort Track List"
    ''' <summary>
    ''' Sorts by the clicked column, the other way round on a second click. The number, time, size
    ''' and play count columns sort by their hidden zero-padded copies, so they sort numerically.
    ''' </summary>
    Private Sub ListView2_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView2.ColumnClick
        ' A second click on the column that is sorted ascending switches to descending; a click on
        ' another column, or a third click, sorts ascending again.
        If ListView2.Columns(e.Column) Is lastSortColumn AndAlso currentSortOrder = SortOrder.Ascending Then
            currentSortOrder = SortOrder.Descending
        Else
            currentSortOrder = SortOrder.Ascending
        End If
        lastSortColumn = ListView2.Columns(e.Column)
        Select Case e.Column
            Case col_ItemNum.Index
                sortColumnIndex = col_hiddenNum.Index
            Case columnTime.Index
                sortColumnIndex = col_hiddenTime.Index
            Case col_Size.Index
                sortColumnIndex = col_hiddenSize.Index
            Case col_PlayCount.Index
                sortColumnIndex = col_hiddenPlaycount.Index
            Case Else
                sortColumnIndex = e.Column
        End Select
        ' The comparer is given the mapped column, so clicking a visible time header sorts by the
        ' text in col_hiddenTime.
        ListView2.ListViewItemSorter = New ListViewComparer(sortColumnIndex, currentSortOrder)
        ListView2.Sort()
    End Sub
#End Region

#Region "iPhone Apps"
    ''' <summary>
    ''' The Video Preview tab lists the device's videos the first time it is opened.
    ''' </summary>
    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' isShowingVideo makes the list fill only on the first visit. removePod2 clears it, so the
        ' next device gets a fresh list.
        If e.TabPage Is tab_VideoPreview AndAlso GlobalVars.iPodisLoaded AndAlso Not isShowingVideo Then
            isShowingVideo = True
            listView_VideoPreview.Items.Clear()
            For Each track As PodMusicTrack In GlobalVars.ipod1.musicLib
                If track.isVideo Then
                    ' Numbers come from the current item count plus one, so they run 1, 2, 3… over
                    ' videos only, whatever their place in musicLib.
                    Dim videoItem As New ListViewItem(CStr(listView_VideoPreview.Items.Count + 1))
                    videoItem.SubItems.Add(track.Name)
                    videoItem.SubItems.Add(track.Artist)
                    videoItem.SubItems.Add(track.Time)
                    videoItem.SubItems.Add(Math.Round(track.Size / 1000, 1))
                    videoItem.Tag = track
                    listView_VideoPreview.Items.Add(videoItem)
                End If
            Next
        End If
    End Sub

    Private Sub listView_VideoPreview_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles listView_VideoPreview.ItemActivate
        'If something has been selected then that video is previewed inside of the 
        ' the application in the Video Preview tab of the TabControl included in the the application
        Dim currentVideo As PodMusicTrack = listView_VideoPreview.SelectedItems(0).Tag
        If GlobalVars.iPodIsIPhone Then
            Dim fileExtension As String
            Dim didCopy As Boolean = False

            ' Takes everything from the last dot to the end; for example,
            ' ":iPod_Control:Music:F01:ABCD.m4v" gives ".m4v". The colon-separated path is turned
            ' into '/' for the phone and '\' for a drive.
            fileExtension = currentVideo.FileSource.Substring(currentVideo.FileSource.LastIndexOf("."), currentVideo.FileSource.Length - currentVideo.FileSource.LastIndexOf("."))
            ' Playback is stopped before the temp file with the same name is deleted and written
            ' again.
            If Not QTPlugin3 Is Nothing AndAlso Not QTPlugin3.Movie Is Nothing Then
                QTPlugin3.Movie.Stop()
            End If
            ' Each extension has a single reusable temp file in appDirectory, and
            ' PodRip_FormClosing deletes that directory on exit.
            If File.Exists(GlobalVars.appDirectory + "tempTrk" + fileExtension) Then
                File.Delete(GlobalVars.appDirectory + "tempTrk" + fileExtension)
            End If

            didCopy = iPhoneImporter.copyFromPhone(currentVideo.FileSource.Replace(":", "/"), GlobalVars.appDirectory + "tempTrk" + fileExtension)

            If didCopy Then
                ' Music goes to setupPlayer and unprotected video to the video control; a
                ' protected video is not played, but the labels below still change.
                If currentVideo.isMusic = True Then
                    setupPlayer(GlobalVars.appDirectory + "tempTrk" + fileExtension)
                ElseIf Not currentVideo.isProtected Then
                    setupQtPlugin3(GlobalVars.appDirectory + "tempTrk" + fileExtension)
                End If
            End If

        Else
            'show the regular video preview if file isnt iPhone file
            If currentVideo.isMusic = True Then
                setupPlayer(GlobalVars.ipod1.driveLetter & currentVideo.FileSource.Replace(":", "\"))
            ElseIf Not currentVideo.isProtected Then
                setupQtPlugin3(GlobalVars.ipod1.driveLetter & currentVideo.FileSource.Replace(":", "\"))
                ' Only the drive video path switches to the preview tab; the phone path leaves the
                ' current tab selected.
                TabControl1.SelectTab(tab_VideoPreview)
            End If
        End If


        lbl_CurrentArtist.Text = currentVideo.Artist
        lbl_CurrentSong.Text = currentVideo.Name
    End Sub

#End Region

#Region "Show Ipod Summary Page Texts"
    Private Sub TimerTickShowTextSub(ByVal sender As Object, ByVal e As System.EventArgs) Handles timer_iPodConnectCheck.Tick

        ' If the device database file is gone, the device is treated as removed. The timer is
        ' stopped first, so iPodDisconnected is raised only once from this path, and removePod2
        ' handles it.
        If System.IO.File.Exists(GlobalVars.ipod1.driveLetter & "\iPod_Control\iTunes\iTunesDB") = False Then
            GlobalVars.drivesConnected = 0
            timer_iPodConnectCheck.Stop()
            RaiseEvent iPodDisconnected()
        End If
        Try
            ' The label is still refreshed on this tick; any exception from the update is
            ' discarded.
            lbl_CheckedTracksInfo.Text = "( " & ListView2.CheckedItems.Count & " tracks / " & millisToTime(totalCheckedPlayTime * 1000) & " total time / " & Math.Round(totalCheckedSize / 1000, 1) & " MB )"
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "iPod Has Been Disconnected"
    'occurs when windows detects that a new drive has been disconnected and calls the "removePOD()" sub
    Private Sub removePOD() Handles findiPhone.iPhoneIsDisconnected
        ' removePod2 sets dontProcFunc, so once it has run, later disconnect signals are ignored
        ' for as long as the flag stays set.
        If Not dontProcFunc Then
            ' The disconnect event can come from a non-UI thread, so the reset is passed to the
            ' form's thread before it touches controls.
            If Me.InvokeRequired Then
                Try
                    Me.Invoke(New handleRemovePodDels(AddressOf removePod2))
                Catch ex As Exception

                End Try
            Else
                removePod2()
            End If
        End If
    End Sub
    Private Sub removePod2() Handles Me.iPodDisconnected
        GlobalVars.EventLogger.WriteEvent("iPodHasBeenDisconnected")
        ' The flag is set before anything else so that a second disconnect signal arriving through
        ' removePOD during the reset does nothing.
        dontProcFunc = True
        ' Both the connect-check timer and the phone watcher lead here; the iPodisLoaded test
        ' keeps a second call from resetting everything twice.
        If GlobalVars.iPodisLoaded = True Then
            GlobalVars.iPodisLoaded = False
            TabControl1.SelectTab(tab_Summary)
            fullListOnPC = False
            GlobalVars.iPodIsIPhone = False
            isIPhoneIsConnected = False
            GlobalVars.isIphone3type = False
            ListView2.Items.Clear()
            isShowingVideo = False
            ' A fresh PodObject replaces the removed device, so later code never reads the old
            ' track library.
            GlobalVars.ipod1 = New PodObject
            TreeView1.Nodes.Clear()
            listView_VideoPreview.Items.Clear()
            fullList.Items.Clear()

            PictureBox1.Image = My.Resources.connectiPodtoComputer
            lbl_iPodName.Text = "?"
            lbl_ipodCapacity.Text = "?"
            lbl_iPod_Playlists.Text = "?"
            lbl_totalTrackCount.Text = "?"
            lbl_podOnlyMusic.Text = "      podMusic"
            lbl_podOnlyVideo.Text = "      podVideo"
            lbl_podAndTunesMusic.Text = "      TunesMusic"
            lbl_podAndTunesVideos.Text = "      TunesVideos"
            lbl_iPodCapUsedNum.Text = "?"
            lbl_iPodCapFreeNum.Text = "?"
            pic_ipodRedCapBar.Visible = False
            pic_iPodCapBar.Visible = False
            lbl_CheckedTracksInfo.Text = ""

            TextBox5.Text = ""
            ' New playlist and search objects are created, and startScan begins looking for the
            ' next device.
            showLists = New ShowPlaylists
            podFinder = New PodSearch()
            podFinder.startScan()
        End If
    End Sub


#End Region

#Region "Search Text Box Selects Ipod Songs Tab When Any Text Changes Are Made" 'For the showing of the ipods tracks and videos

    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
        AboutBox.Show()
    End Sub

    Private Delegate Sub changeTransferIcon()
    Private Sub song_CurrentListIndexChanged() Handles songtransfer.CurrentListIndexChanged
        ' When called off the UI thread, the method sends itself through Invoke and does the work
        ' on the second pass.
        If Me.ListView2.InvokeRequired Then
            Dim d As New changeTransferIcon(AddressOf song_CurrentListIndexChanged)
            Me.Invoke(d, New Object() {})
        Else
            DLG_TransferStatus.lbl_nowTransferring.Text = "Now Transferring: " & TransferSongs.currentTrackText
            DLG_TransferStatus.lbl_nowTransferring.Refresh()
            ' The progress bar must be in Continuous style before any row icon changes.
            ' CurrentListIndex is a row index into ListView2, so the list must not be rebuilt
            ' during a transfer.
            If DLG_TransferStatus.ProgressBar1.Style = ProgressBarStyle.Continuous Then
                ListView2.Items(songtransfer.CurrentListIndex).ImageIndex = 7
                ListView2.Refresh()
            End If
        End If
    End Sub

    Private Delegate Sub changedoneTransferingIcon()
    Private Sub song_ItemTransfered() Handles songtransfer.ItemTransfered
        If Me.ListView2.InvokeRequired Then
            Dim d As New changedoneTransferingIcon(AddressOf song_ItemTransfered)
            Me.Invoke(d, New Object() {})
        Else
            Try
                If DLG_TransferStatus.ProgressBar1.Style = ProgressBarStyle.Continuous Then
                    ' Progress starts at 10 and the remaining 90 is shared by the tracks; with
                    ' three tracks, finishing the first (nowTransferingCount 0) gives 10 + 90 ×
                    ' 1/3 = 40, and the last gives 100. Exceptions are discarded so the transfer's
                    ' event call returns normally.
                    DLG_TransferStatus.ProgressBar1.Value = 10 + 90 * ((songtransfer.nowTransferingCount + 1) / songtransfer.totalSongsToTransfer)
                    DLG_TransferStatus.ProgressBar1.Refresh()
                    ListView2.Items(songtransfer.CurrentListIndex).ImageIndex = 8
                    ListView2.Items(songtransfer.CurrentListIndex).Checked = False
                    ' Both the check mark and the track flag are cleared, so a later rebuild does
                    ' not check the copied track again.
                    ListView2.Items(songtransfer.CurrentListIndex).Tag.isChecked = False
                    ListView2.Refresh()
                End If
            Catch ex As Exception

            End Try
        End If

    End Sub

    Private Sub cancelSongImport_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only a flag is set here; TransferSongs decides when to act on it.
        songtransfer.transferCanceled = True

    End Sub

#Region "Transfer All New Songs"

    Private Sub TransferAllNewSongsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransferAllNewSongsToolStripMenuItem.Click
        If GlobalVars.iPodisLoaded = True Then
            TabControl1.SelectTab(tab_Songs)
            ' The first tree node is selected so that the list shows the root level before the
            ' filters are set.
            TreeView1.SelectedNode = TreeView1.Nodes(0)
            ' Filter-box rebuilds are held off while four boxes are switched on. The flag is
            ' cleared before checkBox_inItunes changes, so that last change leads to a single
            ' rebuild that shows new tracks only.
            showAllItems_MusicAndVideos = True
            checkBox_Music.Checked = True
            checkBox_Video.Checked = True
            checkBox_Protected.Checked = True
            checkBox_Unprotected.Checked = True

            checkBox_Transfered.Checked = False
            showAllItems_MusicAndVideos = False
            checkBox_inItunes.Checked = False
            'mark all songs as checked
            totalCheckedPlayTime = 0
            totalCheckedSize = 0
            ' userSelectedAll stops the check-all handler from running its own loop and rebuild;
            ' the loop below sets the rows and totals instead.
            userSelectedAll = True
            checkBox_checkAll.Checked = True
            userSelectedAll = False
            checkBox_checkAll.Text = "Uncheck All Tracks Currently Shown"
            For a = 0 To ListView2.Items.Count - 1
                ListView2.Items(a).Checked = True
                Dim track As Object = ListView2.Items(a).Tag
                track.isChecked = True
                ' Totals are summed from zero across all shown rows; two tracks of 180 s and 240 s
                ' give 420 s, shown as 420000 ms.
                totalCheckedPlayTime = totalCheckedPlayTime + track.TimeInSeconds
                totalCheckedSize = totalCheckedSize + track.Size
            Next
            lbl_CheckedTracksInfo.Text = "( " & ListView2.CheckedItems.Count & " tracks / " & millisToTime(totalCheckedPlayTime * 1000) & " total time / " & Math.Round(totalCheckedSize / 1000, 1) & " MB )"
        End If
    End Sub
#End Region

#Region "Show Website Under Help Menu"
    Public Shared Sub launchWebsite(ByVal targetWebsite As String)
        Try

            ' The target is handed to the shell's default handler first. If that throws, it is
            ' tried with a fixed browser path, and if that also fails the error is discarded.
            Process.Start(targetWebsite)
        Catch ex As Exception
            Try
                Process.Start("C:\Program Files\Internet Explorer\iexplore.exe", targetWebsite)
            Catch ex2 As Exception

            End Try
        End Try
    End Sub

    Private Sub SupportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SupportToolStripMenuItem.Click
        'Website.
        PodRip.launchWebsite("http://www.product-site.example/")

    End Sub

#End Region

#Region "Let User Manually Exit Program : But This Program Does Not Exit Other Instances Of This Program"
    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        Me.Close()

    End Sub

#End Region

#Region "Methods To Initiate Transfer Of The Selected POD TRacks To The PC"
    Private Sub startTransfer(ByVal sender As Object, ByVal e As EventArgs)
        ' Nothing is checked, so a notice is shown and no transfer starts.
        If ListView2.CheckedItems.Count = 0 Then
            Dim dialog As New NoTracksChecked
            dialog.Show()
        Else

            ' When the setting to add tracks to a playlist is on, the playlist name in TextBox5 is
            ' required before a transfer can start.
            If My.Settings.shouldAddTracksToPlaylistsInItunes = True AndAlso TextBox5.Text = "" Then
                'A playlist name must be chosen to transfer
                Dim requirePlaylistName As New PlaylistTitleRequired
                requirePlaylistName.Show()
                Exit Sub
            End If

            GlobalVars.iTunesIsRunning = GlobalVars.isItunesRunning()
            If GlobalVars.iTunesIsRunning = True Then
                ' ShowDialog blocks until the notice is closed; the transfer then goes ahead
                ' either way.
                DLG_iTunesIsRunning.ShowDialog()
            End If

            ' songtransfer is the field the Handles clauses above are bound to, so assigning a new
            ' instance moves those progress handlers onto this transfer.
            songtransfer = New TransferSongs
            songtransfer.Transfer_Checked_Songs()

        End If
    End Sub

#End Region

#Region "Handle Check All Songs In ListView Button"

    Private Sub checkAllSongs(ByVal sender As Object, ByVal e As EventArgs) Handles SelectAllToolStripMenuItem.Click
        ' Unlike TransferAllNewSongs, this sets only the visible check marks; track flags and
        ' totals are left as they are.
        userSelectedAll = True
        checkBox_checkAll.Checked = True
        userSelectedAll = False
        checkBox_checkAll.Text = "Uncheck All Tracks Currently Shown"
        For a = 0 To ListView2.Items.Count - 1
            ListView2.Items(a).Checked = True
        Next
    End Sub

    Private Sub uncheckAllSongs(ByVal sender As Object, ByVal e As EventArgs) Handles UncheckAllShownToolStripMenuItem.Click
        userSelectedAll = True
        checkBox_checkAll.Checked = False
        userSelectedAll = False
        checkBox_checkAll.Text = "Check All Tracks Currently Shown"
        For a = 0 To ListView2.Items.Count - 1
            ListView2.Items(a).Checked = False
        Next
    End Sub

#End Region

#Region "Handles Check And Uncheck Of Selected Songs In ListView"

    Private Sub checkBox_AllPlaylists_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkBox_AllPlaylists.CheckedChanged
        For Each playlistItem As ListViewItem In list_iPodPlaylists.Items
            ' Every playlist row takes the state of the all-playlists box.
            playlistItem.Checked = checkBox_AllPlaylists.Checked
        Next
    End Sub


    Private Sub CheckorUnCheckSelectedTracks(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles ListView2RightClickMenu.ItemClicked
        ' Menu items are matched by Name; a click on any other item does nothing.
        If e.ClickedItem.Name = checkSelected.Name Then
            For a = 0 To ListView2.SelectedItems.Count - 1
                ListView2.SelectedItems(a).Checked = True
            Next
        ElseIf e.ClickedItem.Name = unCheckSelected.Name Then
            For a = 0 To ListView2.SelectedItems.Count - 1
                ListView2.SelectedItems(a).Checked = False
            Next
        End If
    End Sub

#End Region

#Region "Function To Open And Show The FolderBrowser"

    Private Sub btn_findiTunesFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The dialog's result is not read here.
        FolderBrowserDialog1.ShowDialog()
    End Sub

#End Region

#End Region

#Region "initiate_transfer_btn"

    ''' <summary>
    ''' The three images give the button its hover, normal and pressed looks.
    ''' </summary>
    Private Sub btn_Transfer_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Transfer.MouseEnter
        btn_Transfer.Image = My.Resources.Resources.initiate_transfer_btn2_B
    End Sub
    Private Sub btn_Transfer_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Transfer.MouseLeave
        btn_Transfer.Image = My.Resources.Resources.initiate_transfer_btn2_A
    End Sub
    Private Sub btn_Transfer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btn_Transfer.MouseDown
        btn_Transfer.Image = My.Resources.Resources.initiate_transfer_btn2_C
    End Sub
#End Region

#Region "Quick Reference Menu"

    Private Sub QuickReferenceToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuickReferenceToolStripMenuItem.Click
        QuickReference.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        launchWebsite("http://www.product-site.example/store.html")

    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        DLG_Prefs.ShowDialog()
    End Sub

    Private Sub TranslateToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TranslateToolStripMenuItem.Click
        Translate.Show()
    End Sub

    Private Sub WelcomeScreenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WelcomeScreenToolStripMenuItem.Click
        WelcomeScreen.ShowDialog()

    End Sub
#End Region

#Region "Get Registration Code / Enter Registration Code Menu"
    Private Sub PodRip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'clean up temp directory
        Try
            ' The whole application directory is deleted recursively, including the temp preview
            ' files; any failure is ignored so that closing goes on.
            Directory.Delete(GlobalVars.appDirectory, True)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub GetRegistrationCodeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GetRegistrationCodeToolStripMenuItem.Click
        launchWebsite("http://www.vendor-site.example/store.html")
    End Sub

    Private Sub EnterRegistrationCodeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnterRegistrationCodeToolStripMenuItem.Click
        DLG_RegisterNow.showWithoutTimer()
    End Sub

    ''' <summary>
    ''' The key scheme is not part of this code, so no key is recognised here; a recognised key
    ''' would go on to regPodToPCNow.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Every click shows the key error label.
        lbl_regKeyError.Visible = True
    End Sub

    Public Sub regPodToPCNow()
        RaiseEvent RegisterPodToPC()
    End Sub

    ''' <summary>
    ''' Registration can be raised off the UI thread; the handler then re-invokes itself on the
    ''' form's thread. It reuses handleRemovePodDels because that delegate also takes no arguments.
    ''' </summary>
    Private Sub applyRegistration() Handles Me.RegisterPodToPC
        If Me.InvokeRequired Then
            Me.Invoke(New handleRemovePodDels(AddressOf applyRegistration))
            Exit Sub
        End If
        Me.Text = "Pod to PC"
        ' The registration menu is removed so that it cannot be used again in this session.
        MenuStrip1.Items.Remove(RegisterPodToPCToolStripMenuItem)


    End Sub

#End Region

#Region "Show Event Logger"

    Private Sub ShowEventLoggerToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowEventLoggerToolStripMenuItem.Click
        GlobalVars.EventLogger.Show()
    End Sub

#End Region

    Private Sub qtPlugin_QTEvent(ByVal sender As System.Object, ByVal e As AxQTOControlLib._IQTControlEvents_QTEventEvent) Handles qtPlugin.QTEvent
        Select Case e.eventID
            ' When the current movie ends, playback moves on to the next track.
            Case QTOLibrary.QTEventIDsEnum.qtEventMovieDidEnd
                Playerskip_NextTrack()
        End Select

    End Sub

    ''' <summary>
    ''' handleRemovePodDels is used for both the disconnect and the registration Invoke calls.
    ''' </summary>
    Private Delegate Sub handleRemovePodDels()
    Private Delegate Sub connectiPhoneEventHandler()
    Private Delegate Sub newInitCallBack()
    Private Delegate Sub iPodDisconnectedHandler()
    Public Delegate Sub RegisterPodToPCEventHandler()
    Private Delegate Sub uiUpdateDelegate1()
    Private Delegate Sub uiUpdateDelegate2()
    Private Delegate Sub uiUpdateDelegate3()
End Class
