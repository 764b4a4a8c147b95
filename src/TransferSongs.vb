' Copies iPod tracks into a folder on the PC, then can import them into the iTunes library and add
' them to an iTunes playlist. Transfer_Checked_Songs clones the checked list rows into _clone and
' _index and starts a thread running CopySongThreadStart; AutoTransferSongs starts a thread
' running AutoCopyThreadStart, which walks every iPod playlist instead. For each track both paths
' call copyTracksFromIPOD (which names the file through getNewFileSavePathAndName), then
' addSongToITunesLibrary and addTrackIntoITunesListviews. The shared counters totalCopied,
' notCopied and alreadyinPC are reset only in Transfer_Checked_Songs and are read by
' showTransferCompleteMessage. The progress events are raised on the worker thread.
Imports System.Web
Imports System.IO
Imports iTunesLib

Public Class TransferSongs

    ''' <summary>
    ''' Both values are read once, when the instance is created; podDriveLetter is the prefix of
    ''' every source path built in copyTracksFromIPOD.
    ''' </summary>
    Private podsong() As PodMusicTrack = ipod1.musicLib
    Private podDriveLetter As String = ipod1.driveLetter
    Public thisITunesXMLReader As iTunesXMLreader

    Private iPodRootDriveToCheck As String
    ''' <summary>
    ''' Holds the row index in the original list view, taken from _index, not the position in
    ''' _clone; handlers of CurrentListIndexChanged read it.
    ''' </summary>
    Public CurrentListIndex As Int32
    ''' <summary>
    ''' Holds the zero-based position within _clone of the track being processed.
    ''' </summary>
    Public nowTransferingCount As Int32

    ''' <summary>
    ''' Shared, so there is one status text for all instances; it is set on the worker thread just
    ''' before CurrentListIndexChanged is raised.
    ''' </summary>
    Public Shared currentTrackText As String = ""

    Public Event CurrentListIndexChanged()
    Public Event ItemTransfered()
    ''' <summary>
    ''' These shared tallies build up across a run; only Transfer_Checked_Songs sets them back to
    ''' zero, so an automatic transfer adds to the last values.
    ''' </summary>
    Private Shared totalCopied As Integer = 0
    Private Shared notCopied As Integer = 0
    Private Shared alreadyinPC As Integer = 0
    ''' <summary>
    ''' Becomes True once the user answers the missing-source dialog with anything but Retry; later
    ''' missing sources then skip the dialog and count as failures until Transfer_Checked_Songs
    ''' resets it.
    ''' </summary>
    Private useiPodRoot As Boolean

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Strips characters Windows forbids in file names but keeps the backslash, so folder levels
    ''' from the save template survive. A Nothing input makes Replace throw, and the Catch turns it
    ''' into "Unknown"; for example "AC/DC: Live?" becomes "ACDC Live".
    ''' </summary>
    Private Function removeIllegalChars(ByVal instr As String) As String
        Try
            instr = instr.Replace(":", "").Replace("?", "").Replace("/", "").Replace("|", "").Replace("""", "").Replace("<", "").Replace(">", "").Replace("*", "").Replace("""", "")
        Catch ex As Exception
            instr = "Unknown"
            EventLogger.WriteEvent("Unknown String character replacement error !! - " & ex.ToString)
        End Try
        Return instr
    End Function

    ''' <summary>
    ''' Cleans one tag value before it goes into the template. Removing "%" keeps a tag such as a
    ''' title containing "%a" from being replaced by a later placeholder, and removing "\" keeps a
    ''' tag from adding folder levels. Nothing or empty input gives "", and values longer than 35
    ''' characters keep only the first 35.
    ''' </summary>
    Private Function replacePercentSignsFromString(ByVal instr As String) As String
        Dim tempStr As String
        If instr Is Nothing Then
            Return ""
        End If
        If instr = "" Then
            Return ""
        End If
        If instr.Length > 35 Then
            tempStr = Left(instr, 35)
        Else
            tempStr = instr
        End If
        Return removeIllegalChars(tempStr.Replace("\", "").Replace("%", ""))
    End Function

    ''' <summary>
    ''' Fills the fileSaveStructure template: %t title, %a artist, %b album, %g genre, %n track
    ''' number. For example "%a\%b\%n %t" with Muse, Absolution, track 3, Hysteria and a .mp3 source
    ''' under destination C:\Music gives C:\Music\Muse\Absolution\03 Hysteria.mp3, or a numbered
    ''' variant if that file exists.
    ''' </summary>
    Private Function getNewFileSavePathAndName(ByVal tempPodSong As PodMusicTrack) As String
        Dim newSavePathAndName As String
        Dim tempSaveStructure As String
        Dim tempComputerFileSaveName As String
        Dim destinationPath As String

        tempSaveStructure = My.Settings.fileSaveStructure
        ' Must run before destinationSavePath is read, because it returns only once that setting
        ' is non-empty.
        checkTargetFolder()
        destinationPath = My.Settings.destinationSavePath

        tempComputerFileSaveName = tempSaveStructure.Replace("%t", replacePercentSignsFromString(tempPodSong.Name)).Replace("%a", replacePercentSignsFromString(tempPodSong.Artist)).Replace("%b", replacePercentSignsFromString(tempPodSong.Album)).Replace("%g", replacePercentSignsFromString(tempPodSong.Genre))

        ' Track 7 becomes "07" and track 12 stays "12", so names sort in album order; 0 or less
        ' drops %n entirely.
        If tempPodSong.TrackNumberInAlbum > 0 Then
            If tempPodSong.TrackNumberInAlbum < 10 Then
                tempComputerFileSaveName = tempComputerFileSaveName.Replace("%n", "0" & tempPodSong.TrackNumberInAlbum.ToString)
            Else
                tempComputerFileSaveName = tempComputerFileSaveName.Replace("%n", tempPodSong.TrackNumberInAlbum)

            End If
        Else
            tempComputerFileSaveName = tempComputerFileSaveName.Replace("%n", "")
        End If
        ' Dots are stripped from the whole name, template text included, so the extension can only
        ' be appended after this step; the backslash collapse tidies separators left doubled where
        ' an empty tag sat between them.
        tempComputerFileSaveName = tempComputerFileSaveName.Replace(".", "").Replace("\\", "\")
        ' Only the template part goes through removeIllegalChars, so the colon of a drive letter
        ' in destinationPath is kept.
        newSavePathAndName = (destinationPath & "\" & removeIllegalChars(tempComputerFileSaveName & Path.GetExtension(tempPodSong.FileSource)))
        newSavePathAndName = newSavePathAndName.Replace("\\", "\")
        ' Runs last, on the final full path, so the check sees the exact name that will be
        ' written.
        newSavePathAndName = checkForDuplicateFilenames(newSavePathAndName)

        Return newSavePathAndName
    End Function
    ''' <summary>
    ''' Each pass shows DLG_ValidateTargetFolder modally; the loop has no other exit than a
    ''' non-empty destinationSavePath.
    ''' </summary>
    Private Sub checkTargetFolder()
        Dim hasValidTarget As Boolean = False
        While hasValidTarget = False
            If My.Settings.destinationSavePath IsNot Nothing Then
                If My.Settings.destinationSavePath <> "" Then
                    Exit While
                End If
            End If
            DLG_ValidateTargetFolder.ShowDialog()
        End While
    End Sub
    ''' <summary>
    ''' Adds a counter before the extension until no file has that name, rebuilding from the
    ''' original each time so suffixes don't pile up: if Song.mp3 and Song1.mp3 exist, the result is
    ''' Song2.mp3.
    ''' </summary>
    Private Function checkForDuplicateFilenames(ByVal newSavePathAndName As String)
        Dim x As Integer = 0
        Dim originalPath As String = newSavePathAndName
        While IO.File.Exists(newSavePathAndName)
            x += 1
            newSavePathAndName = Path.Combine(Path.GetDirectoryName(originalPath), Path.GetFileNameWithoutExtension(originalPath) & x & Path.GetExtension(originalPath))
        End While
        Return newSavePathAndName
    End Function
    'Copy a single track(within loop continuously called) from the iPod to the computer
    Private Sub copyTracksFromIPOD(ByRef trackToCopy As PodMusicTrack)

        Dim newSavePathAndName As String
        Dim strOriginatingFile As String
        Dim copysuccess As Boolean

        ' FileSource uses colons as separators; with podDriveLetter "E:",
        ' ":iPod_Control:Music:F00:X.mp3" becomes "E:\iPod_Control\Music\F00\X.mp3".
        strOriginatingFile = podDriveLetter & trackToCopy.FileSource.Replace(":", "\")

        newSavePathAndName = getNewFileSavePathAndName(trackToCopy)

        ' The template can contain subfolders, so the parent folder is created before any copy.
        Dim targetFolder As String = System.IO.Directory.GetParent(newSavePathAndName).ToString
        If IO.Directory.Exists(targetFolder) = False Then
            IO.Directory.CreateDirectory(targetFolder)
        End If

        'This line is where the copy happens-----------------------------------------------------------------------
        copysuccess = False
        ' Devices of the phone type are read through iPhoneImporter with forward-slash paths, and
        ' its Boolean result alone decides success.
        If iPodIsIPhone Then
            Try
                EventLogger.WriteEvent("copying from iPhone@: " & trackToCopy.FileSource.Replace(":", "/") & " ::: to: " & newSavePathAndName)
                copysuccess = iPhoneImporter.copyFromPhone(trackToCopy.FileSource.Replace(":", "/"), newSavePathAndName)
            Catch ex As Exception
                EventLogger.WriteEvent("!!copyFromPhone failed!! from: " & trackToCopy.FileSource.Replace(":", "/") & " to " & newSavePathAndName)
            End Try
        Else
            Try
                EventLogger.WriteEvent("copying from iPod@: " & strOriginatingFile & " ::: to: " & newSavePathAndName)
                ' File.Copy without overwrite would throw on an existing target;
                ' checkForDuplicateFilenames has just picked a free name.
                If IO.File.Exists(strOriginatingFile) Then  'source exists, just copy
                    IO.File.Copy(strOriginatingFile, newSavePathAndName)
                    copysuccess = True
                Else
                    ' The dialog repeats while the user picks Retry and the file is still missing;
                    ' a Retry that finds the file copies it and leaves the loop.
                    If useiPodRoot = False Then
                        While DLG_iPodSourceLost.ShowDialog() = Windows.Forms.DialogResult.Retry 'can't find file, ask user if iPod connected.
                            If IO.File.Exists(strOriginatingFile) Then  'try again for file retry
                                IO.File.Copy(strOriginatingFile, newSavePathAndName)
                                copysuccess = True
                                Exit While
                            End If
                        End While
                        ' The form's DialogResult still holds the last answer, so a successful
                        ' Retry keeps useiPodRoot False and any other answer sets it.
                        If DLG_iPodSourceLost.DialogResult <> Windows.Forms.DialogResult.Retry Then
                            useiPodRoot = True
                        End If
                    End If
                End If
            Catch ex As Exception
                EventLogger.WriteEvent("!!copyFromPod failed!! from: " & strOriginatingFile & " to " & newSavePathAndName & "!!ex: " & ex.ToString)
            End Try
        End If

        ' PCLocation set here is what addSongToITunesLibrary imports; a failed copy leaves it
        ' untouched and only raises notCopied.
        If copysuccess Then
            totalCopied += 1
            trackToCopy.PCLocation = newSavePathAndName
            trackToCopy.isAlreadyOnPC = True
            trackToCopy.isTransfered = True
        Else
            notCopied += 1
        End If
        '---------------------------------------------------------------------------------------------------
    End Sub

    'add the track to the target iTunes playlist, looking it up in the library first if needed
    Private Function addTrackIntoITunesListviews(ByRef trackToAdd As PodMusicTrack) As Boolean
        ' Uses the cached iiTrack when present, otherwise searches the library by name, artist and
        ' album, then by name and artist, and takes the first hit of the one-based collection. It
        ' adds to playlistToAddToItunes, which the caller must have set, and any exception gives
        ' False.
        Dim tracks As IITTrackCollection
        Try
            If trackToAdd.iiTrack Is Nothing Then
                tracks = iTApp.LibraryPlaylist.Search(trackToAdd.Name & " " & trackToAdd.Artist & " " & trackToAdd.Album, ITPlaylistSearchField.ITPlaylistSearchFieldAll)
                If tracks Is Nothing Then
                    tracks = iTApp.LibraryPlaylist.Search(trackToAdd.Name & " " & trackToAdd.Artist, ITPlaylistSearchField.ITPlaylistSearchFieldAll)
                End If
                If tracks Is Nothing Then
                    Return False
                End If
                trackToAdd.iiTrack = tracks(1)
            End If
            CObj(playlistToAddToItunes).AddTrack(trackToAdd.iiTrack)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    'import song to iTunes after copy operation for each track is finished
    Private Function addSongToITunesLibrary(ByRef trackToAdd As PodMusicTrack) As Boolean

        ' Takes the library count before AddFile: if it rose by exactly one, the last track (index
        ' Count, one-based) is taken as the import. Otherwise, as when the file was already in the
        ' library, the first name-and-artist search hit is used; either way the iPod metadata is
        ' then copied onto it.
        Dim trackcount As Int32 = iTApp.LibraryPlaylist.Tracks.Count
        ' Nothing here means copyTracksFromIPOD never set a location, so there is no file to
        ' import.
        If trackToAdd.PCLocation Is Nothing Then
            Return False
        End If
        iTApp.LibraryPlaylist.AddFile(trackToAdd.PCLocation)

        Dim importedtrack As IITTrack
        If trackcount + 1 = iTApp.LibraryPlaylist.Tracks.Count Then
            importedtrack = iTApp.LibraryPlaylist.Tracks(iTApp.LibraryPlaylist.Tracks.Count)
            trackToAdd.iiTrack = importedtrack
        Else
            Dim tracks As IITTrackCollection = iTApp.LibraryPlaylist.Search(trackToAdd.Name & " " & trackToAdd.Artist, ITPlaylistSearchField.ITPlaylistSearchFieldAll)
            If tracks Is Nothing Then
                Return False
            Else
                If tracks.Count = 0 Then
                    Return False
                Else
                    importedtrack = tracks.Item(1)
                    trackToAdd.iiTrack = importedtrack
                End If
            End If

        End If

        If trackToAdd Is Nothing Then
            Return False
        Else
            copyPodInfoToITunesInfo(importedtrack, trackToAdd)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Returns early when the names differ, so a search in addSongToITunesLibrary that matched
    ''' another song does not get this track's data. Each property is set in its own Try so a
    ''' rejected value does not stop the rest.
    ''' </summary>
    Private Sub copyPodInfoToITunesInfo(ByRef itTrack As IITTrack, ByRef podTrack As PodMusicTrack)
        If itTrack.Name <> podTrack.Name Then Exit Sub
        Try
            itTrack.Artist = podTrack.Artist
        Catch ex As Exception
        End Try
        Try
            itTrack.Album = podTrack.Album
        Catch ex As Exception
        End Try
        Try
            itTrack.PlayedCount = podTrack.playCount
        Catch ex As Exception
        End Try
        Try
            itTrack.Rating = podTrack.Stars
        Catch ex As Exception
        End Try
        Try
            itTrack.Genre = podTrack.Genre
        Catch ex As Exception
        End Try
    End Sub
    'This method actually transfers the tracks 
    Private Sub CopySongThreadStart()

        ' Runs on manualThread and walks _clone in step with _index. Cancellation is checked
        ' before each track, and the first Nothing entry ends the run, which happens when fewer
        ' rows were cloned than the array holds.
        Try
            Dim tempPodTrack As PodMusicTrack
            Dim addedToITunes As Boolean

            For i = 0 To _clone.Length - 1

                Try 'each track

                    If DLG_TransferStatus.transferIsCancelled = True Then
                        EventLogger.WriteEvent("Transferring cancelled")
                        Exit For
                    End If

                    If _clone(i) Is Nothing Then
                        Exit For
                    End If


                    ' Each cloned row's Tag is expected to hold its PodMusicTrack.
                    tempPodTrack = _clone(i).Tag

                    Me.nowTransferingCount = i

                    Me.CurrentListIndex = _index(i)
                    TransferSongs.currentTrackText = tempPodTrack.Artist & " - " & tempPodTrack.Name

                    RaiseEvent CurrentListIndexChanged()

                    ' Read before copying because copyTracksFromIPOD sets isAlreadyOnPC on
                    ' success; the saved value keeps tracks copied in this run out of alreadyinPC.
                    Dim wasAlreadyOnPC As Boolean = tempPodTrack.isAlreadyOnPC
                    If Not tempPodTrack.isAlreadyOnPC Then 'if its not on the pc, import the track from ipod; else just use location from ipod bc its already on pc

                        EventLogger.WriteEvent("Copying... " & tempPodTrack.Name)

                        copyTracksFromIPOD(tempPodTrack)

                        'This Line after copy operation-----
                        If My.Settings.shouldImportTracksToItunes = True Then
                            addedToITunes = addSongToITunesLibrary(tempPodTrack)
                        End If

                    End If
                    If My.Settings.shouldAddTracksToPlaylistsInItunes = True Then
                        ' Playlist adds also run for tracks copied in this run, but only tracks
                        ' that were already on the PC count here.
                        If addTrackIntoITunesListviews(tempPodTrack) AndAlso wasAlreadyOnPC Then alreadyinPC += 1
                    End If
                Catch ex As Exception
                    EventLogger.WriteEvent("!!Error Transferring a Track -  " & ex.ToString)

                End Try

                ' Outside the per-track Try, so it fires for failed tracks too, but not for the
                ' entry that ended the loop.
                RaiseEvent ItemTransfered()

            Next

            '--------------------update the interface to show its finished
            RaiseEvent TransferComplete()
        Catch ex As Exception
            EventLogger.WriteEvent("!!CopySongThreader Error!! " & ex.ToString)
            ErrorDialog1.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the summary from the shared counters. More than 20 copied with no failures, or any
    ''' failure, adds an extra message; 1 to 20 copies with none failed add nothing. The dialog is
    ''' modal.
    ''' </summary>
    Public Shared Sub showTransferCompleteMessage()
        'show the transfer complete box
        Dim message As String = ""
        If totalCopied > 20 And notCopied = 0 Then
            message = "Pod to PC worked great!!  Please support Pod to PC by writing a review on the website where you found our program (i.e.: download.com, stumbleupon.com, etc...).  E-mail your review to help@tracksupport.example and we'll put your quote on our website!"
        ElseIf notCopied > 0 Then
            message = "Pod to PC encounted a transfer error.  Please make sure iTunes is closed, then try transferring again.  If problem presists, please contact us at help@tracksupport.example"
        End If
        DLG_TransferComplete.TextBox1.Text = "Transfer Complete!!" & vbNewLine & "--- " & totalCopied & " iPod tracks transferred and added to playlist successfully" & vbNewLine & "--- " & alreadyinPC & " tracks already on PC added to playlist successfully" & vbNewLine & "--- " & notCopied & " tracks failed to transfer" & vbNewLine & vbNewLine & vbNewLine & message
        DLG_TransferComplete.ShowDialog()
    End Sub

    ''' <summary>
    ''' A failed ItemByName is swallowed, so both a Nothing result and an exception end in a new
    ''' playlist with that name.
    ''' </summary>
    Private Function getTargetIITPlaylist(ByVal playlistName As String) As IITPlaylist
        Dim targetPlaylist As IITPlaylist
        Dim playlistCol As IITPlaylistCollection
        playlistCol = iTApp.LibrarySource.Playlists
        Try
            targetPlaylist = playlistCol.ItemByName(playlistName)
        Catch ex As Exception

        End Try
        If targetPlaylist Is Nothing Then
            targetPlaylist = iTApp.CreatePlaylist(playlistName)
        End If
        Return targetPlaylist
    End Function

    Private playlistToAddToItunes As IITPlaylist
    Private iPhoneIsMissing As Boolean
    ''' <summary>
    ''' Checks every library track against every playlist entry, matching pid on the phone type and
    ''' TrackIDNum otherwise. Results follow library order, not playlist order, and each library
    ''' track is added at most once; library A, B, C with playlist entries C, A returns A, C.
    ''' </summary>
    Public Shared Function getPodTracksFromPlaylistIDs(ByRef playlistSelected As PodPlaylist) As PodMusicTrack()
        Dim retVal As New ArrayList
        If isIphone3type = False Then
            For mainCounter As Integer = 0 To ipod1.musicLib.Length - 1 'this is the track we are are testing if its part of the playlist, cicle through all the iPod songs
                For secondaryCounter As Integer = 0 To playlistSelected.trackIDs.Length - 1 'this is the list within the playlist itself
                    If ipod1.musicLib(mainCounter).TrackIDNum = playlistSelected.trackIDs(secondaryCounter) Then 'if its in the playlist
                        retVal.Add(ipod1.musicLib(mainCounter))
                        Exit For
                    End If
                Next
            Next
        Else
            For mainCounter As Integer = 0 To ipod1.musicLib.Length - 1 'this is the track we are are testing if its part of the playlist, cicle through all the iPod songs
                For secondaryCounter As Integer = 0 To playlistSelected.trackPIDs.Length - 1 'this is the list within the playlist itself
                    If ipod1.musicLib(mainCounter).pid = playlistSelected.trackPIDs(secondaryCounter) Then 'if its in the playlist
                        retVal.Add(ipod1.musicLib(mainCounter))
                        Exit For
                    End If
                Next
            Next
        End If

        Return retVal.ToArray(GetType(PodMusicTrack))
    End Function

    Dim doesStayImportedPlaylist As Boolean

    ''' <summary>
    ''' For each iPod playlist, finds or creates the same-named iTunes playlist and stores it in
    ''' playlistToAddToItunes for addTrackIntoITunesListviews. Missing tracks are copied and
    ''' imported whatever the import setting. A cancel seen inside a playlist leaves only the inner
    ''' loop; the outer check stops at the next playlist, and TransferComplete is still raised.
    ''' </summary>
    Public Sub AutoCopyThreadStart()
        Dim tempPodTrack As PodMusicTrack

        Dim thisPodPlaylist As PodPlaylist
        For mainCounter As Integer = 0 To ipod1.playlists.Length - 1
            thisPodPlaylist = ipod1.playlists(mainCounter)
            If DLG_TransferStatus.transferIsCancelled Then
                Exit For
            End If

            If thisPodPlaylist Is Nothing Then Continue For  'no plays on ipod
            'get the playlist from itunes if it exists, otherwise create it

            playlistToAddToItunes = getTargetIITPlaylist(thisPodPlaylist.Name)

            Dim podTracks As PodMusicTrack() = getPodTracksFromPlaylistIDs(thisPodPlaylist)

            For secondaryCounter As Integer = 0 To podTracks.Length - 1
                Try

                    tempPodTrack = podTracks(secondaryCounter)
                    If tempPodTrack Is Nothing Then Continue For
                    If DLG_TransferStatus.transferIsCancelled Then
                        Exit For
                    End If

                    TransferSongs.currentTrackText = tempPodTrack.Artist & " - " & tempPodTrack.Name
                    RaiseEvent CurrentListIndexChanged()  'update gui index

                    If Not tempPodTrack.isAlreadyOnPC Then 'if its not on the pc, import the track from ipod; else just use location from ipod bc its already on pc
                        copyTracksFromIPOD(tempPodTrack) 'copy to pc
                        addSongToITunesLibrary(tempPodTrack)
                    End If
                    addTrackIntoITunesListviews(tempPodTrack)
                    RaiseEvent ItemTransfered()

                Catch ex As Exception
                    EventLogger.WriteEvent("Auto Copy Error: " & ex.ToString)
                End Try
            Next

        Next

        RaiseEvent TransferComplete()

    End Sub

    Private manualThread As System.Threading.Thread

    ''' <summary>
    ''' Unregistered users get the registration dialog and the status dialog is closed with no
    ''' transfer. Otherwise the bar is set to marquee, since no total is known here, and the work
    ''' moves to a thread.
    ''' </summary>
    Public Sub AutoTransferSongs()
        If My.Settings.isRegistered = False Then
            DLG_RegisterNow.showWithoutTimer()
            DLG_TransferStatus.Close()
            Exit Sub
        End If

        EventLogger.WriteEvent("Beginning auto transfer!  CreatePlaylist=" & My.Settings.shouldAddTracksToPlaylistsInItunes.ToString & "  NoDuplicates=" & PodRip.doNotAddDuplicatesToPlaylist.ToString & "  isRegistered=" & PodRip.isRegistered.ToString)

        DLG_TransferStatus.ProgressBar1.Style = ProgressBarStyle.Marquee
        manualThread = New System.Threading.Thread(AddressOf AutoCopyThreadStart)
        manualThread.Start()
    End Sub

    Dim nowTransferingIPodTrack As String
    Public transferCanceled As Boolean
    ''' <summary>
    ''' Parallel arrays: _clone holds copies of the checked rows and _index their original row
    ''' numbers; both are filled here and read by CopySongThreadStart.
    ''' </summary>
    Dim _clone As Windows.Forms.ListViewItem()
    Dim _index As Integer()
    ''' <summary>
    ''' Resets the tallies and useiPodRoot, resolves the target playlist from TextBox5, locks the
    ''' folder tree and starts the worker. Unregistered users stop after row index 9, the tenth row,
    ''' not the tenth checked item: with rows 2 and 15 checked only row 2 is cloned, and the Nothing
    ''' left in _clone(1) ends the worker's loop.
    ''' </summary>
    Public Sub Transfer_Checked_Songs()

        Try
            useiPodRoot = False
            notCopied = 0
            alreadyinPC = 0
            totalCopied = 0

            DLG_TransferStatus.ProgressBar1.Style = ProgressBarStyle.Continuous

            'call the Transfer Track Form, set it up so it transfers tracks
            globalTargetPlaylist = PodRip.TextBox5.Text

            If My.Settings.shouldAddTracksToPlaylistsInItunes = True Then
                playlistToAddToItunes = getTargetIITPlaylist(globalTargetPlaylist)
            End If
            EventLogger.WriteEvent("Beginning song transfer!  CreatePlaylist=" & My.Settings.shouldAddTracksToPlaylistsInItunes.ToString & "  NoDuplicates=" & PodRip.doNotAddDuplicatesToPlaylist.ToString & "  isRegistered=" & PodRip.isRegistered.ToString)

            DLG_TransferStatus.Show() 'progress bar
            DLG_TransferStatus.ProgressBar1.Value = 0 '0%, progressbar value

            PodRip.TreeView1.Enabled = False 'disable the tree so they cant change selected folders

            PodRip.TabControl1.SelectTab(PodRip.tab_Songs)

            transferCanceled = False

            Dim numberofCheckedSongs As Int32
            ' Both arrays are sized to the full checked count; with nothing checked the size is -1
            ' and the arrays are empty.
            ReDim _clone(PodRip.ListView2.CheckedItems.Count - 1)
            ReDim _index(PodRip.ListView2.CheckedItems.Count - 1)
            Dim cloneCounter As Integer = 0

            For i = 0 To PodRip.ListView2.Items.Count - 1
                If PodRip.ListView2.Items(i).Checked Then
                    _clone(cloneCounter) = PodRip.ListView2.Items(i).Clone
                    _index(cloneCounter) = i
                    cloneCounter += 1
                End If
                If My.Settings.isRegistered = False Then 'dont let em transfer more than 10 songs
                    If i = 9 Then 'index starts at 0, so 9 is the 10th song!
                        Exit For
                    End If
                End If
            Next

            numberofCheckedSongs = PodRip.ListView2.CheckedItems.Count

            ' The total for the progress display is the checked count, capped at 10 for
            ' unregistered users.
            If My.Settings.isRegistered Then
                Me.totalSongsToTransfer = numberofCheckedSongs
            Else
                If numberofCheckedSongs >= 10 Then
                    Me.totalSongsToTransfer = 10
                Else
                    Me.totalSongsToTransfer = numberofCheckedSongs
                End If
            End If
            PodRip.Label1.Visible = True

            ' The method returns at once; the end of the work is signalled by TransferComplete.
            manualThread = New System.Threading.Thread(AddressOf CopySongThreadStart)
            manualThread.Start()
        Catch ex As Exception
            EventLogger.WriteEvent("!!TransferCheckedTracksError!! - " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Raised by both worker methods once their loops end.
    ''' </summary>
    Public Event TransferComplete()
    Public totalSongsToTransfer As Integer

End Class
