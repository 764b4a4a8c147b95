' Detects a connected iPod or iPhone, reads its track database, previews tracks and starts
' transfers to the PC, all on this form. At load, the form starts a drive scan driven by Timer1
' and iPhone detection. A found device has its capacity shown and its database read by
' readDBscanner, whose completion handler fills the summary, playlist tree and playlist transfer
' list. Preview copies the PodMusicTrack tags of ListView2 into currentTrackList, and next and
' previous move currentTrackListIndex through that array. PlayTrack sends audio to qtPlugin and
' video to QTPlugin3. Handlers for events raised off the UI thread call themselves again through
' Invoke before touching controls.
Partial Public Class PodRip
    Inherits System.Windows.Forms.Form

    Friend WithEvents col_hiddenPlaycount As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnAlbum As System.Windows.Forms.ColumnHeader
    Friend WithEvents panel_qtVideoPanel As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer10 As System.Windows.Forms.SplitContainer
    Friend WithEvents SupportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents qtPlugin As AxQTOControlLib.AxQTControl
    Friend WithEvents QTPlugin3 As AxQTOControlLib.AxQTControl
    Friend WithEvents lbl_CheckedTracksInfo As System.Windows.Forms.Label
    Friend WithEvents lbl_TracksChecked As System.Windows.Forms.Label
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UncheckAllShownToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListView2RightClickMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents checkSelected As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents unCheckSelected As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents QuickReferenceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TranslateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ofd_FindiTunesLibXML As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RegisterPodToPCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WelcomeScreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetRegistrationCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnterRegistrationCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fbd_selectMyMusicFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ShowEventLoggerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Each database read assigns a new instance here, so the WithEvents wiring moves the
    ''' completion handler to the newest scanner.
    ''' </summary>
    Friend WithEvents dbScan As DBScanner
    ''' <summary>
    ''' Replaced on every transfer and set to Nothing when one completes, which also detaches
    ''' TransferComplete from the finished instance.
    ''' </summary>
    Friend WithEvents songtransfer As TransferSongs
    Friend WithEvents podFinder As PodSearch

    Friend WithEvents findiPhone As iPhoneImporter

    ''' <summary>
    ''' Its completion event shares one handler with dbScan.OnDBScanComplete, so the UI is filled
    ''' the same way for both database formats.
    ''' </summary>
    Public WithEvents sqlDBParser As sqliteDBParser

    ''' <summary>
    ''' Runs on the UI thread. It sets isIPhoneIsConnected first so that later iPhoneIsNowConnected
    ''' events are ignored by iPhoneConnected. The database scan starts only when the importer
    ''' reports its iTunesDB as loaded; otherwise only the capacity display is updated.
    ''' </summary>
    Public Sub iPhoneConnectedDel()

        isIPhoneIsConnected = True

        EventLogger.WriteEvent("iPhone Connected!")
        findiPhone.AfterIPhoneIsConnected()
        isWaitingToReturnToPodDashboard = False

        setiPhoneCapacityProgressBar()
        If (findiPhone.iTunesDBisLoaded) Then
            EventLogger.WriteEvent("Beginning iPhoneDB Scan")
            readDBscanner()
        End If


    End Sub
    Private Sub setiPhoneCapacityProgressBar()
        ' The used figure is total minus free, so the free label, computed as total minus used,
        ' shows the free value again.
        Dim totalCapacity As Long = thisiPhone.getTotalDeviceCapacity()
        Dim usedCapacity As Long = totalCapacity - thisiPhone.getFreeDeviceCapacity()
        Me.lbl_ipodCapacity.Text = ConvertCapacityToText(totalCapacity)
        Me.lbl_iPodCapFreeNum.Text = ConvertCapacityToText(totalCapacity - usedCapacity)
        Me.lbl_iPodCapUsedNum.Text = ConvertCapacityToText(usedCapacity)
        ' Scales the red bar to a 257-pixel full width. For example, 16 GB total with 4 GB free is
        ' 0.75 used, and 0.75 × 257 = 192.75, which CInt rounds to 193.
        Me.pic_ipodRedCapBar.Width = CInt((usedCapacity / totalCapacity) * 257)
        Me.pic_ipodRedCapBar.Visible = True
    End Sub
    ''' <summary>
    ''' Steps up by 1024 while the value is strictly above 1024, so exactly 1024 bytes prints as
    ''' "1024 B". Each division produces a Double, which the ULong assignment rounds to a whole
    ''' number. For example, 5,000,000,000 becomes 4882812 KB, then 4768 MB, then 4.66, which rounds
    ''' to "5 GB".
    ''' </summary>
    Private Function ConvertCapacityToText(ByVal num As Long)

        Dim capacity As ULong = num
        If capacity > 1024 Then
            capacity = capacity / 1024
        Else
            Return capacity.ToString + " B"
        End If
        If capacity > 1024 Then
            capacity = capacity / 1024
        Else
            Return capacity.ToString + " KB"
        End If
        If capacity > 1024 Then
            capacity = capacity / 1024
            Return capacity.ToString + " GB"
        Else
            Return capacity.ToString + " MB"
        End If
    End Function
    ''' <summary>
    ''' Invoke blocks the raising thread until iPhoneConnectedDel has finished on the UI thread, so
    ''' the connected flag is set before that thread returns.
    ''' </summary>
    Private Sub iPhoneConnected() Handles findiPhone.iPhoneIsNowConnected
        If Not (isIPhoneIsConnected) Then
            'performing deligate operation to avoid cross-threading error
            If (Me.InvokeRequired) Then
                Dim dlg As New connectiPhoneEventHandler(AddressOf iPhoneConnectedDel)
                Me.Invoke(dlg)
            Else
                iPhoneConnectedDel()
            End If
        End If
    End Sub


    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub


#Region "Player Controls"

    ''' <summary>
    ''' Pressing the next button plays the next track.
    ''' </summary>

    Private Sub btn_NextTrack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_NextTrack.Click
        Playerskip_NextTrack()
    End Sub
    ''' <summary>
    ''' Wraps around: with three tracks, index 2 goes back to 0. A missing or empty list does
    ''' nothing.
    ''' </summary>
    Private Sub Playerskip_NextTrack()
        If (currentTrackList Is Nothing) Then
            Exit Sub
        End If
        If (currentTrackList.Length > 0) Then
            If (currentTrackListIndex >= (currentTrackList.Length - 1)) Then
                currentTrackListIndex = 0
            Else
                currentTrackListIndex = currentTrackListIndex + 1
            End If
            PlayTrack(currentTrackList(currentTrackListIndex))
        End If
    End Sub

    ''' <summary>
    ''' Pressing the previous button plays the previous track.
    ''' </summary>

    Private Sub btn_PreviousTrack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PreviousTrack.Click
        If (currentTrackList Is Nothing) Then
            Exit Sub
        End If
        If (currentTrackList.Length > 0) Then
            ' Wraps backwards: index 0 moves to the last track.
            If (currentTrackListIndex = 0) Then
                currentTrackListIndex = currentTrackList.Length - 1
            Else
                currentTrackListIndex = currentTrackListIndex - 1
            End If
            PlayTrack(currentTrackList(currentTrackListIndex))
        End If
    End Sub

    Private Sub PreparePlayerListInTrackPreview()
        ' Red labels and the forced Refresh make the loading text paint before PlayTrack, which
        ' may block while an iPhone file is copied.
        lbl_CurrentArtist.ForeColor = Color.Red
        lbl_CurrentSong.ForeColor = Color.Red
        lbl_CurrentSong.Text = "Loading Track Preview..."
        lbl_CurrentArtist.Text = "Please wait"
        Me.Refresh()
        ' The array is built in row order from each row's Tag, so an index into currentTrackList
        ' matches a row index of ListView2.
        Dim trackList(ListView2.Items.Count - 1) As PodMusicTrack
        Dim indexNum As Integer
        For indexNum = 0 To trackList.Length - 1
            trackList(indexNum) = CType(ListView2.Items(indexNum).Tag, PodMusicTrack)
        Next
        currentTrackList = trackList
        If (ListView2.SelectedItems.Count > 0) Then
            ' Playback starts at the first selected row, and next and previous then move through
            ' every row shown, not only the selected rows.
            currentTrackListIndex = ListView2.SelectedItems(0).Index
        Else
            currentTrackListIndex = 0
        End If
        PlayTrack(currentTrackList(currentTrackListIndex))
    End Sub

    Private Sub PlayTrack(ByRef track As PodMusicTrack)
        Try
            ' Both players are stopped before either gets a new URL, so audio and video never play
            ' together.
            If (qtPlugin.Movie IsNot Nothing) Then
                qtPlugin.Movie.Stop()
            End If
            If (QTPlugin3.Movie IsNot Nothing) Then
                QTPlugin3.Movie.Stop()
            End If
            If (iPodIsIPhone) Then
                Dim extension As String
                Dim tempCount As Integer
                Dim tempPath As String
                ' iPhone files cannot be opened in place, so the track is copied under
                ' appDirectory with its own extension kept.
                extension = System.IO.Path.GetExtension(track.FileSource)
                tempCount = 0
                tempPath = appDirectory + "tempTrk" + extension
                ' Picks the first temp name not already on disk, trying tempTrk.ext, then
                ' tempTrk1.ext, tempTrk2.ext and so on. An earlier copy that the player is not
                ' holding is deleted and its name reused. The copy below always targets a path that
                ' did not exist when it was checked.
                While System.IO.File.Exists(tempPath)
                    ' A delete that fails is swallowed; the file-exists check that follows then
                    ' moves on to the next numbered name.
                    If (qtPlugin.URL <> tempPath) Then
                        Try
                            System.IO.File.Delete(tempPath)
                        Catch ex As Exception
                        End Try
                    End If
                    If Not System.IO.File.Exists(tempPath) Then
                        Exit While
                    End If
                    tempCount = tempCount + 1
                    tempPath = appDirectory + "tempTrk" + CStr(tempCount) + extension
                End While
                ' The device path is the FileSource with each colon turned into a forward slash.
                ' If the copy fails, nothing plays, but the labels below still show the track.
                If (iPhoneImporter.copyFromPhone(track.FileSource.Replace(":", "/"), tempPath)) Then
                    ' Music goes to the visible player. Unprotected non-music goes to QTPlugin3
                    ' with the video tab brought forward. Protected non-music is not played.
                    If (track.isMusic) Then
                        setupPlayer(tempPath)
                    ElseIf Not (track.isProtected) Then
                        setupQtPlugin3(tempPath)
                        TabControl1.SelectTab(tab_VideoPreview)
                    End If
                End If
            ElseIf (track.isMusic) Then
                ' A disk-mode iPod is read directly from its drive letter, with the
                ' colon-separated FileSource turned into a Windows path.
                setupPlayer(ipod1.driveLetter + track.FileSource.Replace(":", "\"))
            ElseIf Not (track.isProtected) Then
                setupQtPlugin3(ipod1.driveLetter + track.FileSource.Replace(":", "\"))
                TabControl1.SelectTab(tab_VideoPreview)
            End If
            ' Reached whether or not a player was started, so the labels name the track even when
            ' it was skipped.
            lbl_CurrentArtist.ForeColor = Color.Black
            lbl_CurrentSong.ForeColor = Color.Black
            lbl_CurrentArtist.Text = track.Artist
            lbl_CurrentSong.Text = track.Name
        Catch ex As Exception
            lbl_CurrentArtist.ForeColor = Color.Black
            lbl_CurrentSong.ForeColor = Color.Black
            lbl_CurrentArtist.Text = ""
            lbl_CurrentSong.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' When a user presses play button while a track is highlighted in ListView2, this will start playing when they press "Play".
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>

    Private Sub btn_PlayPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PlayPause.Click
        If (ListView2.Items.Count > 0) Then
            If (ListView2.SelectedItems.Count > 0) Then
                PreparePlayerListInTrackPreview()
            Else
                ' Selecting the first row first lets PreparePlayerListInTrackPreview start from
                ' index 0 by way of SelectedItems.
                ListView2.Items(0).Selected = True
                PreparePlayerListInTrackPreview()
            End If
        End If
    End Sub

    Private Sub ListView2_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.ItemActivate
        PreparePlayerListInTrackPreview()
    End Sub

    Private Sub btn_PlayPause_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_PlayPause.MouseEnter
        ' Each button swaps among three images: hover, normal and pressed.
        btn_PlayPause.Image = My.Resources.Resources.Preview2
    End Sub
    Private Sub btn_PlayPause_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_PlayPause.MouseLeave
        btn_PlayPause.Image = My.Resources.Resources.Preview1
    End Sub
    Private Sub btn_PlayPause_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btn_PlayPause.MouseDown
        btn_PlayPause.Image = My.Resources.Resources.Preview3
    End Sub

    Private Sub btn_NextTrack_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_NextTrack.MouseEnter
        btn_NextTrack.Image = My.Resources.Resources.FastForward2
    End Sub
    Private Sub btn_NextTrack_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_NextTrack.MouseLeave
        btn_NextTrack.Image = My.Resources.Resources.FastForward1
    End Sub
    Private Sub btn_NextTrack_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btn_NextTrack.MouseDown
        btn_NextTrack.Image = My.Resources.Resources.FastForward3
    End Sub

    Private Sub btn_PreviousTrack_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_PreviousTrack.MouseEnter
        btn_PreviousTrack.Image = My.Resources.Resources.rewind2
    End Sub
    Private Sub btn_PreviousTrack_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_PreviousTrack.MouseLeave
        btn_PreviousTrack.Image = My.Resources.Resources.rewind1
    End Sub
    Private Sub btn_PreviousTrack_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btn_PreviousTrack.MouseDown
        btn_PreviousTrack.Image = My.Resources.Resources.rewind3
    End Sub

#End Region


#Region "Selecting treeview Items"

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' TextBox5 doubles as the playlist name: btn_Transfer_Click requires it to be non-empty,
        ' and doesPlaylistExist compares against it.
        TextBox5.Text = TreeView1.SelectedNode.Text
        showLists.expandPlaylist()
        Search_Specific_Text()
    End Sub

    Private Sub TreeView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreeView1.Click
        ' A click on the node already selected raises no AfterSelect: its tracks are shown again.
        If TreeView1.SelectedNode IsNot Nothing Then
            TabControl1.SelectTab(tab_Songs)
        End If
    End Sub

#End Region

#Region "Scan Devices and set capacity"


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The drive scan advances on the UI thread each time this timer ticks, so podFinder's
        ' events arrive here without Invoke.
        Me.podFinder.driveScan_iterate()
    End Sub

    ''' <summary>
    ''' A disk-mode iPod was found at ipod1.driveLetter: its capacity is shown, its database read,
    ''' and the connect check watches for the unplug.
    ''' </summary>
    Private Sub podFinder_iPodFound() Handles podFinder.iPodFound
        ' Runs before the database read; getHardDiskCapacity reaches the same getPodInfo call
        ' again after each transfer.
        podFinder.getPodInfo()
        If My.Settings.enableDiskModeHijacking Then
            ' Disk use is enabled on the device only when the enableDiskModeHijacking setting is
            ' on.
            podFinder.setDiskUse_Enabled()
        End If
        readDBscanner()
        ' The connect check starts only after a device has been found and its read started.
        timer_iPodConnectCheck.Start()
    End Sub

    ''' <summary>
    ''' Reads the connected device's database: the iPhone OS 3 copies with the SQLite parser, an
    ''' iTunesDB with DBScanner. Each raises its completion event when done.
    ''' </summary>
    Private Sub readDBscanner()
        ' Cleared before every read, including reads started from the menu.
        dontProcFunc = False
        Try
            ' A new parser instance is made on each read, so a repeated read never reuses the
            ' state of an earlier parse. Only exceptions thrown while creating or starting the
            ' read are caught here, logged and shown in ErrorDialog1.
            If isIphone3type Then
                sqlDBParser = New sqliteDBParser
                sqlDBParser.Parse()
            Else
                dbScan = New DBScanner
                dbScan.Scan()
            End If
        Catch ex As Exception
            EventLogger.WriteEvent("!!iPod Database Read Error!! - " & ex.ToString)
            ErrorDialog1.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the Summary, the playlist tree and the Playlist Transfer list once the device's
    ''' database has been read.
    ''' </summary>
    Private Sub dbScan_OnDBScanComplete() Handles dbScan.OnDBScanComplete, sqlDBParser.OnDBParseComplete
        ' The scanner may raise its event on another thread. The handler calls itself again on the
        ' UI thread and returns, so everything below runs on the UI thread only.
        If Me.InvokeRequired Then
            Me.Invoke(New newInitCallBack(AddressOf dbScan_OnDBScanComplete))
            Exit Sub
        End If
        lbl_iPodName.Text = ipod1.ipodName
        lbl_totalTrackCount.Text = ipod1.totalSongCount
        lbl_iPod_Playlists.Text = ipod1.totalPlayListCount
        If iPodIsIPhone Then
            PictureBox1.Image = My.Resources.iPhoneRender
        Else
            PictureBox1.Image = My.Resources.iPodRender1
        End If
        ' The optional iTunes library check runs before fillPlaylistTransferList, which counts
        ' each track's isAlreadyOnPC for the "in iTunes / total" column.
        If My.Settings.checkItunesForExistingTracks Then
            Dim myXMLReader As New iTunesXMLreader
            myXMLReader.setTracksExistLocally()
        End If
        showLists.createPlaylistTree()
        fillPlaylistTransferList()
        btn_Transfer.Visible = True
        lbl_CheckedTracksInfo.Visible = True
        lbl_TracksChecked.Visible = True
        lbl_tracksTimeSize.Visible = True
        TextBox5.Visible = True
        Label6.Visible = True
        ' Setting SelectedNode raises TreeView1_AfterSelect, which also puts the node's name into
        ' TextBox5 as the default transfer playlist name.
        If TreeView1.Nodes.Count > 0 Then
            ' Selecting the master list shows its tracks on the track tab.
            TreeView1.SelectedNode = TreeView1.Nodes(0)
        End If
        ' Selected last, so the Summary tab is what remains in front after the tree selection.
        TabControl1.SelectTab(tab_Summary)
    End Sub

    ''' <summary>
    ''' One row a playlist: name, tracks already in iTunes / all tracks, time and size.
    ''' </summary>
    Private Sub fillPlaylistTransferList()
        list_iPodPlaylists.Items.Clear()
        ' Every row starts checked, because each row's Checked is copied from this box below.
        checkBox_AllPlaylists.Checked = True
        For Each thisPlaylist As PodPlaylist In ipod1.playlists
            thisPlaylist.tracks = TransferSongs.getPodTracksFromPlaylistIDs(thisPlaylist)
            ' Totals are reset to zero for each playlist, so reading the database again does not
            ' add onto the previous figures.
            thisPlaylist.NumberOfTracksIniTunes = 0
            thisPlaylist.totalSize = 0
            thisPlaylist.totalTimeInSeconds = 0
            For Each track As PodMusicTrack In thisPlaylist.tracks
                If track.isAlreadyOnPC Then
                    thisPlaylist.NumberOfTracksIniTunes = thisPlaylist.NumberOfTracksIniTunes + 1
                End If
                thisPlaylist.totalSize = thisPlaylist.totalSize + track.Size
                thisPlaylist.totalTimeInSeconds = thisPlaylist.totalTimeInSeconds + track.timeInSeconds
            Next
            ' The seconds are turned into milliseconds for millisToTime; for example, three
            ' 200-second tracks give 600 s, which is passed as 600000.
            thisPlaylist.totalTime = millisToTime(thisPlaylist.totalTimeInSeconds * 1000)
            Dim playlistItem As New ListViewItem(thisPlaylist.Name)
            playlistItem.SubItems.Add(thisPlaylist.NumberOfTracksIniTunes & " / " & thisPlaylist.tracks.Length)
            playlistItem.SubItems.Add(thisPlaylist.totalTime)
            ' totalSize is divided by 1000 and rounded to one decimal; for example, 2345678 shows
            ' as "2345.7 MB".
            playlistItem.SubItems.Add(Math.Round(thisPlaylist.totalSize / 1000, 1) & " MB")
            ' The PodPlaylist is kept in Tag, so later code can reach its track list from the
            ' checked rows.
            playlistItem.Tag = thisPlaylist
            playlistItem.Checked = checkBox_AllPlaylists.Checked
            list_iPodPlaylists.Items.Add(playlistItem)
        Next
    End Sub

    ''' <summary>
    ''' The hard-disk figures come from the drive code of getPodInfo.
    ''' </summary>
    Private Sub getHardDiskCapacity()
        podFinder.getPodInfo()
    End Sub

    Private Sub FindAndScanIPodToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindAndScanIPodToolStripMenuItem.Click
        podFinder.startScan()
    End Sub

    Private Sub ReadITunesDBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadITunesDBToolStripMenuItem.Click
        readDBscanner()
    End Sub

    Private Sub ShowPlaylistsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowPlaylistsToolStripMenuItem.Click
        showLists.createPlaylistTree()
    End Sub

#End Region

#Region "Transfer songs to PC"


    ''' <summary>
    ''' The duplicate setting changes only when the user chose to append; otherwise
    ''' doNotAddDuplicatesToPlaylist keeps its earlier value.
    ''' </summary>
    Public Sub AfterPlaylistAlreadyInItunesDialog(ByVal appendTracks As Boolean, ByVal duplicatesDisabled As Boolean)

        If (appendTracks) Then
            doNotAddDuplicatesToPlaylist = duplicatesDisabled
        End If
        iTunesIsRunning = isItunesRunning()
        If iTunesIsRunning Then
            ' ShowDialog blocks until the dialog is closed, and its result is not checked, so the
            ' transfer always starts afterwards.
            DLG_iTunesIsRunning.ShowDialog()
        End If
        ' A new TransferSongs instance per transfer, so TransferComplete comes from this instance
        ' and is handled by transfercomplete.
        songtransfer = New TransferSongs()
        songtransfer.Transfer_Checked_Songs()
    End Sub

    Public Sub messageBoxPlaylistChange(ByVal newPlaylist As String)
        ' An empty name opens the title prompt without blocking and starts no transfer.
        If (newPlaylist = "") Then
            Dim dlg As New PlaylistTitleRequired()
            dlg.Show()
        Else
            ' The chosen name is written to TextBox5 before the transfer starts.
            TextBox5.Text = newPlaylist

            iTunesIsRunning = isItunesRunning()
            If iTunesIsRunning Then
                DLG_iTunesIsRunning.ShowDialog()
            End If
            songtransfer = New TransferSongs()
            songtransfer.Transfer_Checked_Songs()
        End If

    End Sub

    ''' <summary>
    ''' Check if a playlist with the exact name in textbox exists and return true if it does 
    ''' </summary>
    ''' <param name="thisPlaylistName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>

    Private Function doesPlaylistExist(ByVal thisPlaylistName As String) As Boolean

        ' Linear search over globalITunesPlaylists, comparing each name with TextBox5.Text for an
        ' exact match.
        Try
            Dim indexNum As Int32
            For indexNum = 0 To globalITunesPlaylists.Length - 1
                If (globalITunesPlaylists(indexNum).Name = TextBox5.Text) Then
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            EventLogger.WriteEvent("!!iTunes Error!!! - " + ex.ToString())
            ErrorDialog1.Show()
        End Try

    End Function

    Private Sub transfercomplete() Handles songtransfer.TransferComplete
        ' TransferComplete can arrive from the transfer's thread. The handler calls itself again
        ' through Invoke, and only the UI-thread call does the cleanup.
        If (Me.btn_Transfer.InvokeRequired) Then
            Dim dlg As New newInitCallBack(AddressOf transfercomplete)
            Me.Invoke(dlg, New Object() {})
        Else
            DLG_TransferStatus.Close()
            DLG_TransferStatus.Refresh()
            TreeView1.Enabled = True
            lbl_CheckedTracksInfo.Text = ""
            Label1.Text = ""

            ' Resets the running totals for checked tracks so the next selection starts from zero.
            totalCheckedPlayTime = 0
            totalCheckedSize = 0
            ' Dropping the reference also unhooks the finished transfer's events before any new
            ' transfer is created.
            songtransfer = Nothing
            ' Refreshes the device figures after the transfer through getPodInfo.
            getHardDiskCapacity()

            TransferSongs.showTransferCompleteMessage()
            ' Unregistered copies get the registration prompt after each completed transfer.
            If (My.Settings.isRegistered = False) Then
                DLG_RegisterNow.showWithTimer()
            End If
        End If
    End Sub
    Public Sub autoTransferStart()
        ' The status window is shown without blocking, so AutoTransferSongs runs while it is open.
        DLG_TransferStatus.Show()
        songtransfer = New TransferSongs()
        songtransfer.AutoTransferSongs()
    End Sub
    Private Sub btn_AutoTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AutoTransfer.Click
        autoTransferStart()
    End Sub
    Private Sub btn_AutoTransfer_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_AutoTransfer.MouseEnter
        btn_AutoTransfer.Image = My.Resources.Resources.autoTransferBtn2
    End Sub
    Private Sub btn_AutoTransfer_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_AutoTransfer.MouseLeave
        btn_AutoTransfer.Image = My.Resources.Resources.autoTransferBtn
    End Sub
    Private Sub btn_AutoTransfer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btn_AutoTransfer.MouseDown
        btn_AutoTransfer.Image = My.Resources.Resources.autoTransferBtn3
    End Sub
    Private Sub btn_Transfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Transfer.Click
        ' With nothing checked, only the NoTracksChecked notice is shown.
        If (ListView2.CheckedItems.Count = 0) Then
            Dim nothingchecked As New NoTracksChecked
            nothingchecked.Show()
        Else
            ' A playlist name in TextBox5 is required only when tracks are to be added to an
            ' iTunes playlist; otherwise the transfer starts without one.
            If (My.Settings.shouldAddTracksToPlaylistsInItunes = True) Then
                If (TextBox5.Text = "") Then
                    Dim dlg As New PlaylistTitleRequired()
                    dlg.Show()
                Else

                    DLG_TransferStatus.Show()
                    ' Refresh paints the status window before the transfer call begins.
                    DLG_TransferStatus.Refresh()
                    songtransfer = New TransferSongs()
                    songtransfer.Transfer_Checked_Songs()
                End If
            Else

                DLG_TransferStatus.Show()
                DLG_TransferStatus.Refresh()
                songtransfer = New TransferSongs()
                songtransfer.Transfer_Checked_Songs()
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' This change playback of a movie to the next track using qtPlugin3, an invisible QTOControl that was introduced to fix the black screen issue.
    ''' </summary>
    ''' <param name="url"></param>
    ''' <remarks></remarks>


    Private Sub setupQtPlugin3(ByVal url As String)
        ' Setting AutoPlay after the URL starts playback of the new movie without a separate play
        ' call.
        QTPlugin3.URL = url
        QTPlugin3.AutoPlay = True
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox.Show()
    End Sub

    Private Sub setupPlayer(ByVal url As String)
        ' Panel1 is shown for the audio player, while video previews use QTPlugin3 and the video
        ' tab.
        Panel1.Visible = True
        qtPlugin.URL = url
        qtPlugin.AutoPlay = True
    End Sub


    Private Sub setAppDirectory()
        Dim appDir As String
        Try
            ' The trailing backslash matters, because PlayTrack builds temp file names by
            ' appending "tempTrk" directly to appDirectory.
            appDir = My.Computer.FileSystem.SpecialDirectories.MyMusic + "\Pod to PC\"
            appDirectory = appDir

        Catch ex As Exception

            fbd_selectMyMusicFolder.Description = "Pod to PC could not locate your 'My Music' folder.  Please manually select it to continue."
            ' If the user cancels the folder prompt, the form is closed.
            If fbd_selectMyMusicFolder.ShowDialog = Windows.Forms.DialogResult.OK Then
                appDir = fbd_selectMyMusicFolder.SelectedPath + "\Pod to PC\"
                appDirectory = appDir
            Else
                Me.Close()
            End If
        End Try
        ' Creates the folder on first run so that temp copies of iPhone tracks have somewhere to
        ' go.
        If (System.IO.Directory.Exists(appDirectory) = False) Then
            System.IO.Directory.CreateDirectory(appDirectory)
        End If
    End Sub

    ''' <summary>
    ''' Sets up the temp folder and iTunes, then starts looking for a disk-mode iPod (drive scan) and
    ''' for an iPhone (USB).
    ''' </summary>
    Private Sub PodRip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The app directory is set first, because iPhone previews write temp files under it.
        setAppDirectory()
        GlobalVars.initiateGlobalVars()
        ' showLists is created before any scan starts, because a found device leads through
        ' readDBscanner to showLists.createPlaylistTree.
        showLists = New ShowPlaylists
        podFinder = New PodSearch()
        podFinder.startScan()
        findiPhone = New iPhoneImporter()
        findiPhone.Initialize()
        ' Reads the device figures through getPodInfo once both searches have been started.
        getHardDiskCapacity()
    End Sub

    Private Sub PodRip_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The quick reference opens modally only after the main form is visible, and only when
        ' b_showQuickRefOnStart is set.
        If My.Settings.b_showQuickRefOnStart Then
            QuickReference.ShowDialog()
        End If
    End Sub

End Class
