' Finds a connected iPod, shows its capacity and the playlists read from it, and edits one of its
' preference bytes. PodSearch.startScan starts PodRip.Timer1 and clears its status label.
' driveScan_iterate looks for a removable drive holding an iTunesDB file, records that drive in
' ipod1.driveLetter and currentDrive, stops the timer and raises iPodFound. getPodInfo and
' setDiskUse_Enabled then work on the drive recorded there. ShowPlaylists.createPlaylistTree
' builds the playlist tree and caches the track arrays, which expandPlaylist later uses to fill
' PodRip.fullList with the selected playlist's tracks.
Imports iTunesLib
Imports System.IO
Public Class PodSearch
    Private currentDrive As String
    Private currentLetter As Char
    Private howMuchTimes As Integer = 1
    Private strScrollDisplay As String = "Searching for iPod"
    ''' <summary>
    ''' Only starts the timer and clears the label; the drive check itself is in driveScan_iterate.
    ''' </summary>
    Public Sub startScan()
        PodRip.Timer1.Start()
        PodRip.Label1.Text = ""
    End Sub

    Public Sub driveScan_iterate()
        ' Drives are walked only when the drive count differs from drivesConnected, so a repeat
        ' call with no drive added or removed does nothing.
        If drivesConnected <> DriveInfo.GetDrives.Length Then
            drivesConnected = DriveInfo.GetDrives.Length
            Dim driveCounter As Integer
            Dim thisDrive As DriveInfo
            For driveCounter = 0 To DriveInfo.GetDrives.Length - 1
                thisDrive = DriveInfo.GetDrives()(driveCounter)
                ' A drive counts as a non-iPhone iPod only if it is removable and has
                ' iPod_Control\iTunes\iTunesDB under its root, e.g. "E:\" gives
                ' "E:\iPod_Control\iTunes\iTunesDB".
                If thisDrive.DriveType = DriveType.Removable Then
                    If File.Exists(thisDrive.RootDirectory.ToString & "iPod_Control\iTunes\iTunesDB") Then
                        PodRip.Timer1.Stop()
                        ' Left keeps the drive letter and colon, so "E:\" becomes "E:", with no
                        ' trailing backslash.
                        currentDrive = Left(thisDrive.RootDirectory.ToString, 2)
                        PodRip.Label1.Text = "iPod found @ " & currentDrive
                        ipod1.driveLetter = currentDrive
                        iPodIsIPhone = False
                        EventLogger.WriteEvent("Non-iPhone iPod has been found!")
                        ' The loop goes on after a match, so with two iPods the event is raised
                        ' for each, and the last one found is the drive left in currentDrive.
                        OniPodFound()
                    End If
                End If
            Next
        End If
    End Sub

    Public Event iPodFound()
    Protected Overridable Sub OniPodFound()
        RaiseEvent iPodFound()
    End Sub

    ''' <summary>
    ''' Checks every drive, filling the iPod and the local music drive capacity labels and bars in
    ''' PodRip.
    ''' </summary>
    Public Sub getPodInfo()
        Dim driveCounter As Integer
        For driveCounter = 0 To DriveInfo.GetDrives.Length - 1
            Try
                Dim thisDrive As DriveInfo = DriveInfo.GetDrives()(driveCounter)
                ' ipod1.driveLetter is "E:" style, so a backslash is appended to match
                ' RootDirectory.Name such as "E:\".
                If thisDrive.RootDirectory.Name.ToUpper = ipod1.driveLetter.ToUpper & "\" Then
                    EventLogger.WriteEvent("iPod Directory: " & thisDrive.RootDirectory.Name)
                    ' The capacity is kept in hundredths of a gigabyte, e.g. 8,000,000,000 bytes
                    ' gives 100 * 8e9 * 9.313e-10 = 745.04, stored as 745 and shown as "7.45 GB".
                    Dim totalCapacity As Integer = CInt(100 * thisDrive.TotalSize * 9.313 * 10 ^ -10) '9.313 = 1/1073741824 to get gigabytes 
                    ipod1.driveCapacity = totalCapacity
                    Dim freeSpace As Integer = CInt(100 * thisDrive.AvailableFreeSpace * 9.313 * 10 ^ -10)
                    PodRip.lbl_ipodCapacity.Text = CStr(totalCapacity / 100) & " GB"
                    ' Bar width is the used share of 257 pixels, e.g. total 745 and free 245 give
                    ' 500 / 745 * 257 = 172.
                    PodRip.pic_iPodCapBar.Width = CInt(((totalCapacity - freeSpace) / totalCapacity) * 257)
                    PodRip.pic_iPodCapBar.Visible = True
                    PodRip.lbl_iPodCapFreeNum.Text = CStr(freeSpace / 100)
                    PodRip.lbl_iPodCapUsedNum.Text = CStr((totalCapacity - freeSpace) / 100)
                End If
                ' Matches the drive whose first two characters, such as "C:", are the same as the
                ' first two of localMusicDir.
                If thisDrive.RootDirectory.Name.ToUpper.Substring(0, 2) = localMusicDir.Substring(0, 2).ToUpper Then
                    Dim totalCapacity As Integer = CInt(100 * thisDrive.TotalSize * 9.313 * 10 ^ -10) '9.313 = 1/1073741824 to get gigabytes 
                    Dim freeSpace As Integer = CInt(100 * thisDrive.AvailableFreeSpace * 9.313 * 10 ^ -10)
                    PodRip.lbl_HardDiskCap.Text = "Hard Disk (" & localMusicDir.Substring(0, 2) & ")"
                    PodRip.pic_HardDiskCapBar.Width = CInt(((totalCapacity - freeSpace) / totalCapacity) * 257)
                    PodRip.pic_HardDiskCapBar.Visible = True
                    PodRip.lbl_HardDiskCapFree.Text = CStr(freeSpace / 100)
                    PodRip.lbl_HardDiskCapUsedNum.Text = CStr((totalCapacity - freeSpace) / 100)
                End If
            Catch thisex As Exception
                EventLogger.WriteEvent("getPod Capacity Info Failed! (" & driveCounter & ")")
            End Try
        Next
    End Sub

    ''' <summary>
    ''' currentDrive is set only by driveScan_iterate, so this has effect only after an iPod has
    ''' been found.
    ''' </summary>
    Public Sub setDiskUse_Enabled()
        EventLogger.WriteEvent("Enabling Disk Use on iPod")
        Try
            Dim tempFstream As New FileStream(currentDrive & "\iPod_Control\iTunes\iTunesPrefs", FileMode.Open, FileAccess.Read)
            Dim thisReader As New BinaryReader(tempFstream, System.Text.Encoding.UTF8)
            Dim byteArraylist As New ArrayList
            Dim morebytes As Boolean = True
            ' Reads the whole prefs file one byte at a time until ReadByte throws
            ' EndOfStreamException.
            While morebytes <> False
                Try
                    byteArraylist.Add(thisReader.ReadByte)
                Catch e As EndOfStreamException
                    morebytes = False
                End Try
            End While
            thisReader.Close()
            tempFstream.Close()
            ' A file shorter than 32 bytes makes this index throw; the outer Catch logs it and
            ' nothing is written.
            If byteArraylist(31) <> 1 Then
                byteArraylist(31) = Byte.Parse("1")
                ' FileMode.Create truncates the file, so every byte read is written back with only
                ' the one at offset 31 changed.
                Dim tempFstream2 As New FileStream(currentDrive & "\iPod_Control\iTunes\iTunesPrefs", FileMode.Create, FileAccess.Write)
                Dim thisWriter As New BinaryWriter(tempFstream2, System.Text.Encoding.UTF8)
                Dim counter As Integer
                For counter = 0 To byteArraylist.Count - 1
                    thisWriter.Write(byteArraylist(counter))
                Next
                thisWriter.Close()
                tempFstream2.Close()
                EventLogger.WriteEvent("Set disk use succeeded!")
            End If
        Catch resultex As Exception
            EventLogger.WriteEvent("iTunesPref Error! " & resultex.ToString)
        End Try
    End Sub


End Class
''' <summary>
''' Builds the playlist tree and fills the track list for the playlist selected in it.
''' </summary>
Public Class ShowPlaylists
    Private tempLib() As PodMusicTrack
    Private tempTrackIDref() As Integer
    ''' <summary>
    ''' Makes one list row: the icon comes first from the transfer state, then from the file type,
    ''' then the display columns follow, then zero-padded copies of the numbers used as sort keys.
    ''' </summary>
    Private Function getLVitemForTrack(ByRef thisPodTrack As PodMusicTrack, ByVal itemNum As Integer) As ListViewItem
        Dim trackLVitem As New ListViewItem(CStr(itemNum + 1)) 'creates base listview item
        If thisPodTrack.isTransfered Then 'First, checks to see if already on PC
            trackLVitem.ImageIndex = 8 'transfered! 
        ElseIf thisPodTrack.isAlreadyOnPC Then
            If thisPodTrack.Filetype = "MPEG-4 video file" Then
                trackLVitem.ImageIndex = 3 'Video, already on PC
            ElseIf thisPodTrack.Filetype = "Protected MPEG-4 video file" Then
                trackLVitem.ImageIndex = 4
            Else
                trackLVitem.ImageIndex = 0 'Music, already on PC! YAY!
            End If
        Else 'If no
            If thisPodTrack.Filetype = "MPEG audio file" Then
                trackLVitem.ImageIndex = 1 'Music, not on PC, not connected
            ElseIf thisPodTrack.Filetype = "AAC audio file" Then
                trackLVitem.ImageIndex = 1 'Music, not on PC, not connected
            ElseIf thisPodTrack.Filetype = "Protected AAC audio file" Or (thisPodTrack.Filetype.Contains("Purchased") And thisPodTrack.Filetype.Contains("audio")) Then
                trackLVitem.ImageIndex = 2 'Audio, not on PC, not connected
            ElseIf thisPodTrack.Filetype = "Protected MPEG-4 video file" Or (thisPodTrack.Filetype.Contains("Purchased") And thisPodTrack.Filetype.Contains("video")) Then
                trackLVitem.ImageIndex = 5
            ElseIf thisPodTrack.Filetype = "MPEG-4 video file" Then
                trackLVitem.ImageIndex = 6
            End If
        End If

        trackLVitem.SubItems.Add(thisPodTrack.Name)
        trackLVitem.SubItems.Add(thisPodTrack.Artist)
        trackLVitem.SubItems.Add(thisPodTrack.Time)
        trackLVitem.SubItems.Add(thisPodTrack.Genre)
        trackLVitem.SubItems.Add(thisPodTrack.Filetype)
        If thisPodTrack.Stars = 0 Then 'Sets "Rating" depending on stars
            trackLVitem.SubItems.Add("")
        Else
            ' Stars is divided by 20, so 60 shows as "3 of 5".
            trackLVitem.SubItems.Add(thisPodTrack.Stars / 20 & " of 5")
        End If
        ' Size is divided by 1000 and rounded to one place, e.g. 4,523,456 shows 4523.5.
        trackLVitem.SubItems.Add(Math.Round(thisPodTrack.Size / 1000, 1))
        trackLVitem.SubItems.Add(thisPodTrack.playCount)
        ' Padding makes text order match number order, e.g. item 4 becomes "00000005".
        trackLVitem.SubItems.Add(Right("00000000" & itemNum + 1, 8)) 'This code allows the listView to sort numerically
        trackLVitem.SubItems.Add(Right("0000000000" & thisPodTrack.timeInSeconds, 10))
        trackLVitem.SubItems.Add(Right("0000000000" & thisPodTrack.Size, 10))
        trackLVitem.SubItems.Add(Right("00000000" & thisPodTrack.playCount, 8))
        trackLVitem.SubItems.Add(thisPodTrack.Album)
        trackLVitem.Checked = thisPodTrack.isChecked
        Return trackLVitem
    End Function

    ''' <summary>
    ''' The selected node's Tag must be a PodPlaylist, as set by createPlaylistTree, which must also
    ''' have run first to fill tempLib and tempTrackIDref.
    ''' </summary>
    Public Sub expandPlaylist()
        Dim thisPodPlaylist As PodPlaylist = PodRip.TreeView1.SelectedNode.Tag
        PodRip.lbl_PlaylistName.Text = thisPodPlaylist.Name
        PodRip.fullList.Items.Clear()
        If Not isIphone3type Then
            Dim tempTrackIDs() As Integer = thisPodPlaylist.trackIDs
            Dim trackCounter As Integer
            Dim trackCounter2 As Integer
            Dim trackLVitem As ListViewItem
            ' tempTrackIDref and tempLib are matched by index, so the position of a matching ID
            ' picks the track.
            For trackCounter = 0 To tempTrackIDs.Length - 2
                For trackCounter2 = 0 To tempTrackIDref.Length - 1
                    If tempTrackIDs(trackCounter) = tempTrackIDref(trackCounter2) Then
                        trackLVitem = getLVitemForTrack(tempLib(trackCounter2), trackCounter)
                        trackLVitem.Tag = ipod1.musicLib(trackCounter2)
                        ' Setting the counter to its last value ends the inner loop after the
                        ' first match.
                        trackCounter2 = tempTrackIDref.Length - 1
                    End If
                Next
                ' trackLVitem is not reset for each ID, so when an ID has no match the previous
                ' row is still held, and the Contains check stops it being added twice.
                If trackLVitem Is Nothing = False AndAlso Not PodRip.fullList.Items.Contains(trackLVitem) Then
                    PodRip.fullList.Items.Add(trackLVitem)
                End If
            Next
        Else
            ' This branch matches tracks by their pid values instead of by track IDs.
            Dim tempPIDs() As Long = thisPodPlaylist.trackPIDs
            Dim trackCounter As Integer
            Dim trackCounter2 As Integer
            Dim trackLVitem As ListViewItem
            ' The master list shows the whole library in order, with no matching.
            If thisPodPlaylist.isMasterList Then
                For trackCounter = 0 To ipod1.musicLib.Length - 1
                    trackLVitem = getLVitemForTrack(ipod1.musicLib(trackCounter), trackCounter)
                    trackLVitem.Tag = ipod1.musicLib(trackCounter)
                    PodRip.fullList.Items.Add(trackLVitem)
                Next
            Else
                For trackCounter = 0 To tempPIDs.Length - 1
                    For trackCounter2 = 0 To ipod1.musicLib.Length - 1
                        If tempPIDs(trackCounter) = tempLib(trackCounter2).pid Then
                            trackLVitem = getLVitemForTrack(tempLib(trackCounter2), trackCounter)
                            trackLVitem.Tag = ipod1.musicLib(trackCounter2)
                            trackCounter2 = ipod1.musicLib.Length - 1
                        End If
                    Next
                    If trackLVitem Is Nothing = False AndAlso Not PodRip.fullList.Items.Contains(trackLVitem) Then
                        PodRip.fullList.Items.Add(trackLVitem)
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the first playlist flagged as the master list, or playlist 0 if none is flagged.
    ''' </summary>
    Private Function getMasterList() As PodPlaylist
        Dim counter As Integer
        For counter = 0 To ipod1.playlists.Length - 1
            If ipod1.playlists(counter).isMasterList Then
                Return ipod1.playlists(counter)
            End If
        Next
        Return ipod1.playlists(0)
    End Function
    Public Sub createPlaylistTree()
        Try
            ' These caches are what expandPlaylist later matches playlist tracks against.
            tempTrackIDref = ipod1.trackIDref
            tempLib = ipod1.musicLib
            ' Playlist 0 becomes the root node, and every other playlist becomes a child of it.
            ' Any exception is logged. If it happens before the Clear below, the old tree
            ' stays.
            Dim tempNodeArray(ipod1.playlists.Length - 2) As TreeNode
            ' The array has one slot per playlist after playlist 0; with a single playlist it is
            ' empty and the root has no children.
            Dim counter As Integer
            For counter = 1 To ipod1.playlists.Length - 1
                ' Child nodes use image 1, while the root uses image 0.
                Dim thisNode As New TreeNode(ipod1.playlists(counter).Name, 1, 1)
                thisNode.Tag = ipod1.playlists(counter)
                tempNodeArray(counter - 1) = thisNode
            Next
            PodRip.TreeView1.Nodes.Clear()
            Dim masterPlaylistNode As New TreeNode(ipod1.ipodName, 0, 0, tempNodeArray)
            masterPlaylistNode.Tag = ipod1.playlists(0)
            PodRip.TreeView1.Nodes.Add(masterPlaylistNode)
        Catch resultex As Exception
            EventLogger.WriteEvent("Playlist tree Error! " & resultex.ToString)
        End Try
    End Sub
End Class
