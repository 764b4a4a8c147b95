' Holds the application's shared state and sets up its link to iTunes. initiateGlobalVars creates
' the device and library objects, waits until the iTunes COM application can be created, fills the
' library XML path setting from it, and then reads the music folder and, if enabled, the playlists
' from that XML. iTunesXMLreader reads the library XML as plain text, line by line, relying on
' fixed indentation and fixed character offsets rather than an XML parser. setTracksExistLocally
' matches device tracks to library tracks by name joined with artist, and getITunesPlaylists
' builds one ITunesPlaylist per playlist dictionary.
Imports System.Web
Public Class GlobalVars
    ''' <summary>
    ''' Filled as a side effect of iTunesXMLreader.setLocalMusicDir, with forward slashes turned
    ''' into backslashes.
    ''' </summary>
    Public Shared localMusicDir As String
    ''' <summary>
    ''' Replaced by a new PodObject on each initiateGlobalVars call; setTracksExistLocally reads its
    ''' musicLib and marks matched entries in place.
    ''' </summary>
    Public Shared ipod1 As PodObject
    Public Shared iPodIsIPhone As Boolean
    Public Shared songsTransfered As Integer
    Public Shared appDirectory As String
    Public Shared appActiveStatus As String
    ''' <summary>
    ''' Assigned only from setLocalMusicDir, and only when the checkItunesForExistingTracks setting
    ''' is on.
    ''' </summary>
    Public Shared globalITunesPlaylists() As ITunesPlaylist
    Public Shared saveDirectoryForPlaylistImports As String
    Public Shared targetMusicDir As String
    ''' <summary>
    ''' Not Nothing once loadItunes returns, because that loop ends only after creation succeeds;
    ''' findItunesLibXML depends on this.
    ''' </summary>
    Public Shared iTApp As iTunesLib.iTunesApp
    Public Shared thisiPhone As PodPhone2.iPhone
    Public Shared iTunesIsRunning As Boolean
    Public Shared itunesMusicLib As itunesMusicLib
    Public Shared globalTargetPlaylist As String
    Public Shared EventLogger As New EventLoggerClass
    Public Shared drivesConnected As Integer = 0
    Public Shared subFolderInt As Integer = 1
    Public Shared saveFileNameInt As Integer = 1
    Public Shared iPodisLoaded As Boolean = False
    Public Shared isIphone3type As Boolean = False

    ''' <summary>
    ''' The call order is required: findItunesLibXML reads LibraryXMLPath from iTApp, which
    ''' loadItunes creates, and setLocalMusicDir opens the file at the path findItunesLibXML stores
    ''' in the settings.
    ''' </summary>
    Public Shared Sub initiateGlobalVars()
        ipod1 = New PodObject
        itunesMusicLib = New itunesMusicLib
        SplashScreen1.SplashScreenTextUpdate("Initalizing iTunes Interface...")
        loadItunes()
        findItunesLibXML()
        setLocalMusicDir()
    End Sub

    ''' <summary>
    ''' Only an unset or empty destinationSavePath is filled from the library's music folder. The
    ''' reader call also sets localMusicDir and the folder dialog path, so those change only in that
    ''' case.
    ''' </summary>
    Private Shared Sub setLocalMusicDir()
        Dim myXMLReader As New iTunesXMLreader
        If My.Settings.destinationSavePath Is Nothing Then
            My.Settings.destinationSavePath = myXMLReader.setLocalMusicDir
        End If
        If My.Settings.destinationSavePath = "" Then
            My.Settings.destinationSavePath = myXMLReader.setLocalMusicDir
        End If
        If My.Settings.checkItunesForExistingTracks Then
            ' If reading playlists fails, the error is logged and globalITunesPlaylists keeps
            ' its previous value, which may be Nothing.
            Try
                GlobalVars.globalITunesPlaylists = myXMLReader.getITunesPlaylists()
            Catch ex As Exception
                EventLogger.WriteEvent("!!iTunes playlists not read!! " & ex.ToString)

            End Try
        End If

    End Sub

    Private Shared Sub loadItunes()
        ' Retries with no limit: each failed creation shows the launch-failure dialog modally and
        ' then tries again.
        Do While iTApp Is Nothing
            Try
                iTApp = New iTunesLib.iTunesApp()
            Catch ex As Exception
                DLG_iTunesLaunchFailure.ShowDialog()
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' Keeps a saved path if there is one; otherwise stores and returns the path that iTunes
    ''' reports, which needs iTApp to be set.
    ''' </summary>
    Public Shared Function findItunesLibXML() As String
        If My.Settings.iTunesMusicLibraryXMLpath Is Nothing Then
            My.Settings.iTunesMusicLibraryXMLpath = iTApp.LibraryXMLPath
        End If
        If My.Settings.iTunesMusicLibraryXMLpath = "" Then
            My.Settings.iTunesMusicLibraryXMLpath = iTApp.LibraryXMLPath
        End If
        Return My.Settings.iTunesMusicLibraryXMLpath
    End Function

    Public Shared Function isItunesRunning() As Boolean
        Dim allProcesses() As Process = Process.GetProcesses
        For Each thisProcess As Process In allProcesses
            ' Exact, case-sensitive comparison; ProcessName carries no file extension.
            If thisProcess.ProcessName = "iTunes" Then Return True
        Next
        Return False
    End Function

End Class

''' <summary>
''' Each method opens its own reader on the path in the iTunesMusicLibraryXMLpath setting, so that
''' setting must be filled first.
''' </summary>
Public Class iTunesXMLreader

    Private playListTrackInfoArray() As String

    ''' <summary>
    ''' Scans for the first line holding the Music Folder key, whose value sits on the same line. No
    ''' return type is declared, so the path is returned as Object.
    ''' </summary>
    Public Function setLocalMusicDir()
        Dim xmlReader As New System.IO.StreamReader(My.Settings.iTunesMusicLibraryXMLpath, System.Text.Encoding.UTF8)
        Dim lineStatus As String

        lineStatus = xmlReader.ReadLine
        ' Finally closes the file whether or not the scan completes.
        Try
            Do Until lineStatus.Contains("<key>Music Folder</key>")
                lineStatus = xmlReader.ReadLine
            Loop
        Catch
        Finally
            xmlReader.Close()
        End Try

        ' Keeps the text between the first 49 characters and the last 9, the closing "</string>".
        ' For example, a 100-character line gives Substring(49, 42).
        Dim encodedPath As String = lineStatus.Substring(49, lineStatus.Length - 58)

        ' Only %XX escapes are decoded, so a "+" in a folder name stays a "+".
        GlobalVars.localMusicDir = Uri.UnescapeDataString(encodedPath).Replace("/", "\")
        PodRip.FolderBrowserDialog1.SelectedPath = GlobalVars.localMusicDir
        Return GlobalVars.localMusicDir

    End Function

    ''' <summary>
    ''' Reads one track dictionary from the caller's reader, which is left positioned just after the
    ''' line holding "&lt;/dict&gt;". The end test runs before each read, so the closing line is
    ''' also checked against the keys. Keys that are missing leave their fields at their defaults.
    ''' </summary>
    Private Function getDictInfo(ByRef xmlReader As System.IO.StreamReader) As iTunesDictInfo
        Dim thisDictInfo As New iTunesDictInfo
        Dim currentLine As String = ""
        Do While Not currentLine.Contains("</dict>") 'Is "\t\t</dict>"
            currentLine = xmlReader.ReadLine
            ' Name and Artist are appended in file order, and the result must equal Name & Artist
            ' from the device. The 26 leading characters are the tag prefix and the 9 trailing
            ' ones are "</string>". Only "&#38;" is unescaped.
            If currentLine.Contains("<key>Name</key>") Then thisDictInfo.nameAndArtist &= currentLine.Substring(26, currentLine.Length - 35).Replace("&#38;", "&") 'Is "\t\t\t<key>Name</key><string>"
            If currentLine.Contains("<key>Artist</key>") Then thisDictInfo.nameAndArtist &= currentLine.Substring(28, currentLine.Length - 37).Replace("&#38;", "&") 'Is  "\t\t\t<key>Artist</key><string>"
            If currentLine.StartsWith(vbTab & vbTab & vbTab & "<key>Track ID</key>") Then
                ' Drops the 31-character prefix and the 10-character "</integer>". Integer.Parse
                ' throws on any other text, and setTracksExistLocally logs that.
                thisDictInfo.trackID = Integer.Parse(currentLine.Substring(31, currentLine.Length - 10 - 31))
                'Is "\t\t\t<key>Track ID</key><integer>"
            End If
            If currentLine.StartsWith(vbTab & vbTab & vbTab & "<key>Location</key>") Then 'Is "\t\t\t<key>Location</key><string>"
                ' Decodes %XX escapes but leaves the slashes as they are, unlike the music folder
                ' path.
                thisDictInfo.PClocation = Uri.UnescapeDataString(currentLine.Substring(47, currentLine.Length - 9 - 47))
            End If
        Loop
        Return thisDictInfo

    End Function

    ''' <summary>
    ''' Reads every track dictionary between the Tracks and Playlists keys, then compares each
    ''' device track with every library entry. Matches get isAlreadyOnPC, PCLocation and
    ''' itunesTrackID set. The four labels show counts and summed Size for tracks found only on the
    ''' device or on both, each split into music and video.
    ''' </summary>
    Public Sub setTracksExistLocally()
        ' Any failure is logged: tracks already marked stay marked and the labels keep their
        ' previous text.
        Try

            Dim iTunesTrackDictReader As New System.IO.StreamReader(My.Settings.iTunesMusicLibraryXMLpath, System.Text.Encoding.UTF8)
            Dim lineStatus As String = ""
            Do Until iTunesTrackDictReader.ReadLine.Contains("<key>Tracks</key>")
            Loop 'Is "\t<key>Tracks</key>"
            Dim ItunesTrackInfo As New ArrayList

            ' Skips the line that opens the outer Tracks dictionary, so the loop below sees only
            ' per-track "<dict>" lines; getDictInfo consumes each of those through its "</dict>".
            iTunesTrackDictReader.ReadLine()
            Do Until lineStatus.Contains("<key>Playlists</key>") 'Is "\t\t<dict>"
                lineStatus = iTunesTrackDictReader.ReadLine
                If lineStatus.Contains("<dict>") Then
                    ItunesTrackInfo.Add(getDictInfo(iTunesTrackDictReader))
                End If
            Loop
            iTunesTrackDictReader.Close()


            Dim podOnlyMusicCount As Integer = 0
            Dim podOnlyMusicSize As Integer = 0

            Dim podOnlyVideoCount As Integer = 0
            Dim podOnlyVideoSize As Integer = 0

            Dim podMatchMusicCount As Integer = 0
            Dim podMatchMusicSize As Integer = 0

            Dim podMatchVideoCount As Integer = 0
            Dim podMatchVideoSize As Integer = 0

            Dim podMatchMusic As Boolean = False

            ' An upper bound of Count makes these arrays one slot longer than the list, and that
            ' last slot keeps its default value.
            Dim ItuneNamesAndArtists(ItunesTrackInfo.Count) As String
            Dim ItunesITIDs(ItunesTrackInfo.Count) As Integer
            Dim ItunesLocations(ItunesTrackInfo.Count) As String

            ' ArrayList items are Object, so these member reads are bound at run time.
            For i As Integer = 0 To ItunesTrackInfo.Count - 1
                ItuneNamesAndArtists(i) = ItunesTrackInfo(i).nameAndArtist
                ItunesITIDs(i) = ItunesTrackInfo(i).trackID
                ItunesLocations(i) = ItunesTrackInfo(i).PClocation
            Next
            ItunesTrackInfo = Nothing

            Dim thisPodSong As String
            For currentPodCount As Integer = 0 To GlobalVars.ipod1.musicLib.Length - 1
                thisPodSong = GlobalVars.ipod1.musicLib(currentPodCount).Name & GlobalVars.ipod1.musicLib(currentPodCount).Artist
                podMatchMusic = False
                ' The inner loop does not stop at the first match. With duplicate library entries,
                ' the last match's location and ID are kept, and the device track's Size and count
                ' are added once per match.
                For currentITunesCount As Integer = 0 To ItuneNamesAndArtists.Length - 1
                    If ItuneNamesAndArtists(currentITunesCount) = thisPodSong Then
                        GlobalVars.ipod1.musicLib(currentPodCount).isAlreadyOnPC = True
                        GlobalVars.ipod1.musicLib(currentPodCount).PCLocation = ItunesLocations(currentITunesCount)
                        GlobalVars.ipod1.musicLib(currentPodCount).itunesTrackID = ItunesITIDs(currentITunesCount)
                        podMatchMusic = True
                        If GlobalVars.ipod1.musicLib(currentPodCount).isMusic Then
                            podMatchMusicSize += GlobalVars.ipod1.musicLib(currentPodCount).Size
                            podMatchMusicCount += 1
                        ElseIf GlobalVars.ipod1.musicLib(currentPodCount).isVideo Then
                            podMatchVideoCount += 1
                            podMatchVideoSize += GlobalVars.ipod1.musicLib(currentPodCount).Size
                        End If
                    End If
                Next
                ' Tracks that are neither music nor video are left out of every total.
                If Not podMatchMusic = True Then
                    If GlobalVars.ipod1.musicLib(currentPodCount).isMusic Then
                        podOnlyMusicSize += GlobalVars.ipod1.musicLib(currentPodCount).Size
                        podOnlyMusicCount += 1
                    ElseIf GlobalVars.ipod1.musicLib(currentPodCount).isVideo Then
                        podOnlyVideoCount += 1
                        podOnlyVideoSize += GlobalVars.ipod1.musicLib(currentPodCount).Size
                    End If
                End If
            Next
            ' Sizes are divided by 1000 and rounded to one decimal; for example, a total of 123456
            ' shows as 123.5 MB.
            PodRip.lbl_podOnlyMusic.Text = "       " & podOnlyMusicCount & " (" & Math.Round(podOnlyMusicSize / 1000, 1) & " MB)"
            PodRip.lbl_podOnlyVideo.Text = "       " & podOnlyVideoCount & " (" & Math.Round(podOnlyVideoSize / 1000, 1) & " MB)"
            PodRip.lbl_podAndTunesMusic.Text = "       " & podMatchMusicCount & " (" & Math.Round(podMatchMusicSize / 1000, 1) & " MB)"
            PodRip.lbl_podAndTunesVideos.Text = "       " & podMatchVideoCount & " (" & Math.Round(podMatchVideoSize / 1000, 1) & " MB)"


        Catch ex As Exception
            EventLogger.WriteEvent("!!iTunes track matching failed!! " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads from the Playlists key to the end of the file. A line of exactly two tabs and
    ''' "&lt;dict&gt;" opens a playlist, and two tabs and "&lt;/dict&gt;" close it, so the file's
    ''' tab layout is a precondition; item dictionaries nested deeper do not match.
    ''' </summary>
    Public Function getITunesPlaylists() As ITunesPlaylist()
        Dim globalITunesPLaylists As New Collections.ArrayList()

        Dim iTunesTrackDictReader As New System.IO.StreamReader(My.Settings.iTunesMusicLibraryXMLpath)

        Do Until iTunesTrackDictReader.ReadLine = vbTab & "<key>Playlists</key>"
        Loop
        Dim currentLine As String = ""

        Do While (iTunesTrackDictReader.Peek() <> -1)
            currentLine = iTunesTrackDictReader.ReadLine
            If currentLine = vbTab & vbTab & "<dict>" Then
                globalITunesPLaylists.Add(New ITunesPlaylist())
                Do Until currentLine = vbTab & vbTab & "</dict>"
                    currentLine = iTunesTrackDictReader.ReadLine
                    ' Keeps the text between 26 leading characters and "</string>". A playlist
                    ' with no Name line keeps Name as Nothing.
                    If currentLine.StartsWith(vbTab & vbTab & vbTab & "<key>Name</key>") Then globalITunesPLaylists(globalITunesPLaylists.Count - 1).Name = currentLine.Substring(26, currentLine.Length - 9 - 26)
                    ' Only the presence of the Smart Info key is checked, not its value.
                    If currentLine = vbTab & vbTab & vbTab & "<key>Smart Info</key>" Then
                        globalITunesPLaylists(globalITunesPLaylists.Count - 1).isSmartPlaylist = True
                    End If
                    If currentLine = vbTab & vbTab & vbTab & "<key>Master</key><true/>" Then
                        globalITunesPLaylists(globalITunesPLaylists.Count - 1).isMaster = True
                    End If
                    If currentLine.StartsWith(vbTab & vbTab & vbTab & "<key>Playlist Persistent ID</key>") Then
                        ' Drops the 44-character prefix and the 9-character "</string>".
                        globalITunesPLaylists(globalITunesPLaylists.Count - 1).PersistentID = currentLine.Substring(44, currentLine.Length - 9 - 44)
                    End If

                    ' Item track IDs sit at five tabs. A non-numeric value makes Integer.Parse
                    ' throw out of this method.
                    If currentLine.StartsWith(vbTab & vbTab & vbTab & vbTab & vbTab & "<key>Track ID</key>") Then
                        'Is "\t\t\t\t\t<key>Track ID</key><integer>"
                        Dim thisSongInt As Integer = Integer.Parse(currentLine.Substring(33, currentLine.Length - 10 - 33))
                        globalITunesPLaylists(globalITunesPLaylists.Count - 1).ITunesTrackIDs.add(thisSongInt)
                    End If

                Loop
            End If
        Loop
        iTunesTrackDictReader.Close()
        ' With no playlists the upper bound is -1, which gives an empty array.
        Dim itunesPlaylistArray(globalITunesPLaylists.Count - 1) As ITunesPlaylist

        For counter As Integer = 0 To globalITunesPLaylists.Count - 1
            itunesPlaylistArray(counter) = globalITunesPLaylists(counter)
        Next
        Return itunesPlaylistArray


    End Function
End Class

''' <summary>
''' Data holder filled by getITunesPlaylists. ITunesTrackIDs holds Integer IDs comparable with the
''' trackID values read from the Tracks section.
''' </summary>
Public Class ITunesPlaylist
    Public ITunesTrackIDs As New ArrayList
    Public Name As String
    Public isSmartPlaylist As Boolean = False
    Public PersistentID As String = ""
    Public isMaster As Boolean = False
    Public isNewPlaylist As Boolean
End Class
