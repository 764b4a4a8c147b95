Imports System.Threading

''' <summary>
''' A device's database read into ipod1, the window filled, the unplug noticed.
''' </summary>
<Collection("2 Devices")>
Public Class DeviceTests

    ''' <summary>
    ''' Every builder output goes under this folder, in a name made from Now.Ticks, so successive
    ''' calls get separate folders.
    ''' </summary>
    Private Shared ReadOnly Scratch As String = Path.Combine(TestProgram.Folder, "scratch")

    ''' <summary>
    ''' Builds a disk-mode iPod tree in a fresh folder, with the music files and an iTunesDB under
    ''' iPod_Control whose master playlist names the device "Test iPod"; the folder path serves as
    ''' the drive letter.
    ''' </summary>
    Private Shared Function diskModeIPod(ByVal tracks As List(Of TestTrack)) As String
        Dim drive As String = Path.Combine(Scratch, "drive" & Now.Ticks)
        DeviceBuilder.WriteMusicFiles(Path.Combine(drive, "iPod_Control"), tracks)
        Directory.CreateDirectory(Path.Combine(drive, "iPod_Control", "iTunes"))
        File.WriteAllBytes(Path.Combine(drive, "iPod_Control", "iTunes", "iTunesDB"), DeviceBuilder.ITunesDB(tracks, DeviceBuilder.Playlists("Test iPod", tracks), "iPod_Control"))
        Return drive
    End Function

    <Fact>
    Public Sub DBScanner_ReadsTracksOfEachKindPlaylistsAndDeviceName()
        UI.Run(Sub()
                   TestProgram.MainForm()
                   GlobalVars.iPodIsIPhone = False
                   GlobalVars.ipod1 = New PodObject With {.driveLetter = diskModeIPod(DeviceBuilder.MixedTracks())}
                   Dim scanner As New DBScanner
                   Dim completed As Boolean = False
                   AddHandler scanner.OnDBScanComplete, Sub() completed = True
                   scanner.Scan()
                   Dim library As PodMusicTrack() = GlobalVars.ipod1.musicLib
                   Assert.True(completed)
                   Assert.Equal(12, library.Length)
                   ' The expected path is the path record built from track 0's FileName
                   ' "F00/T0.mp3" with iPod_Control.
                   Assert.Equal({"Morning Light", "The Larks", "Dawn", "Pop", ":iPod_Control:Music:F00:T0.mp3"}, {library(0).Name, library(0).Artist, library(0).Album, library(0).Genre, library(0).FileSource})
                   ' 185000 ms shows as 3:05, and track 4's 3725000 ms as 1:02:05.
                   Assert.Equal({"3:05", "1:02:05"}, {library(0).Time, library(4).Time})
                   Assert.Equal(80, CInt(library(0).Stars))
                   Assert.True(library(0).isMusic AndAlso Not library(0).isProtected)
                   Assert.True(library(2).isMusic AndAlso library(2).isProtected)
                   Assert.True(library(3).isVideo AndAlso Not library(3).isProtected)
                   Assert.True(library(4).isVideo AndAlso library(4).isProtected)
                   ' Three playlists: the master named Test iPod, then Road Trip, whose first ids
                   ' are tracks 0, 2 and 3.
                   Assert.Equal(3, GlobalVars.ipod1.playlists.Length)
                   Assert.True(GlobalVars.ipod1.playlists(0).isMasterList)
                   Assert.Equal("Test iPod", GlobalVars.ipod1.ipodName)
                   Assert.Equal({100, 102, 103}, GlobalVars.ipod1.playlists(1).trackIDs.Take(3).ToArray())
                   ' iPodisLoaded is cleared so the next test in this collection starts without a
                   ' loaded device.
                   GlobalVars.iPodisLoaded = False
               End Sub)
    End Sub

    <Fact>
    Public Sub DBScanner_LengthPastTheEnd_IsRefused()
        UI.Run(Sub()
                   Dim drive As String = diskModeIPod(DeviceBuilder.MixedTracks())
                   Dim dbPath As String = Path.Combine(drive, "iPod_Control", "iTunes", "iTunesDB")
                   Dim db As Byte() = File.ReadAllBytes(dbPath)
                   ' The string length of the first track's first string record.
                   Dim firstString As Integer = System.Text.Encoding.ASCII.GetString(db).IndexOf("mhod")
                   ' Offset 28 of an mhod holds the text length written by DeviceBuilder's mhod;
                   ' Integer.MaxValue makes the string run far past the end of the file.
                   BitConverter.GetBytes(Integer.MaxValue).CopyTo(db, firstString + 28)
                   File.WriteAllBytes(dbPath, db)
                   GlobalVars.iPodIsIPhone = False
                   GlobalVars.ipod1 = New PodObject With {.driveLetter = drive}
                   ' The scan is expected to stop with InvalidDataException.
                   Assert.Throws(Of InvalidDataException)(Sub() Call New DBScanner().Scan())
               End Sub)
    End Sub

    <Fact>
    Public Sub SqliteParser_ReadsTheThreeItdbCopies()
        UI.Run(Sub()
                   Dim tracks As List(Of TestTrack) = DeviceBuilder.MixedTracks()
                   Dim folder As String = Path.Combine(Scratch, "itdb" & Now.Ticks)
                   DeviceBuilder.WriteItdb(folder, tracks, DeviceBuilder.Playlists("Test iPhone", tracks))
                   Dim savedAppDirectory As String = GlobalVars.appDirectory
                   ' appDirectory is set to the .itdb folder, with a trailing backslash, for the
                   ' parse and restored once Parse returns.
                   GlobalVars.appDirectory = folder & "\"
                   GlobalVars.ipod1 = New PodObject
                   Dim parser As New sqliteDBParser
                   Dim completed As Boolean = False
                   AddHandler parser.OnDBParseComplete, Sub() completed = True
                   parser.Parse()
                   GlobalVars.appDirectory = savedAppDirectory
                   Dim library As PodMusicTrack() = GlobalVars.ipod1.musicLib
                   Assert.True(completed)
                   Assert.Equal(12, GlobalVars.ipod1.totalSongCount)
                   ' pid 9102 is track 2 (9000 + 102): 200000 ms gives 3:20, its two plays come
                   ' from its index, and 320000 is 300000 + 2 × 10000.
                   Dim groove As PodMusicTrack = library.Single(Function(t) t.pid = 9102)
                   Assert.Equal({"Locked Groove", "DRM Band", "Vault", "Rock", "Protected AAC audio file", ":iTunes_Control:Music:F02:T2.m4a", "3:20"}, {groove.Name, groove.Artist, groove.Album, groove.Genre, groove.Filetype, groove.FileSource, groove.Time})
                   Assert.True(groove.isMusic AndAlso groove.isProtected)
                   Assert.Equal(2, groove.playCount)
                   Assert.Equal(320000, groove.byteSize)
                   Assert.True(library.Single(Function(t) t.pid = 9103).isVideo)
                   Assert.Equal("Test iPhone", GlobalVars.ipod1.ipodName)
                   Assert.Equal({"Test iPhone", "Road Trip", "Chill"}, GlobalVars.ipod1.playlists.Select(Function(p) p.Name).ToArray())
                   ' The master container was written with is_hidden 1, so it is hidden as well as
                   ' master.
                   Assert.True(GlobalVars.ipod1.playlists(0).isMasterList AndAlso GlobalVars.ipod1.playlists(0).isHidden)
                   ' These are Road Trip's rows in item_to_container, in physical order.
                   Assert.Equal({9100L, 9102L, 9103L}, GlobalVars.ipod1.playlists(1).trackPIDs)
                   GlobalVars.iPodisLoaded = False
               End Sub)
    End Sub

    <Fact>
    Public Sub LibraryXML_MarksTracksAlreadyInITunesAndGivesItsPlaylists()
        UI.Run(Sub()
                   Dim form As PodRip = TestProgram.MainForm()
                   Dim tracks As List(Of TestTrack) = DeviceBuilder.MixedTracks()
                   Dim xml As String = Path.Combine(Scratch, "library" & Now.Ticks & ".xml")
                   ' The XML holds only track 0 (id 100, music) and track 3 (id 103, video), so
                   ' only those two count as already in iTunes.
                   DeviceBuilder.WriteLibraryXML(xml, "/music/", {tracks(0), tracks(3)})
                   GlobalVars.iPodIsIPhone = False
                   GlobalVars.ipod1 = New PodObject With {.driveLetter = diskModeIPod(tracks)}
                   ' The device is scanned first so musicLib exists for the reader to mark; the
                   ' XML path is swapped in only around the reader calls.
                   Call New DBScanner().Scan()
                   Dim savedXML As String = Settings.iTunesMusicLibraryXMLpath
                   Settings.iTunesMusicLibraryXMLpath = xml
                   Dim reader As New iTunesXMLreader
                   reader.setTracksExistLocally()
                   Dim playlists As ITunesPlaylist() = reader.getITunesPlaylists()
                   Settings.iTunesMusicLibraryXMLpath = savedXML
                   Assert.Equal({True, False, False, True}, GlobalVars.ipod1.musicLib.Take(4).Select(Function(t) t.isAlreadyOnPC).ToArray())
                   Assert.Equal("/music/Morning Light", GlobalVars.ipod1.musicLib(0).PCLocation)
                   ' Both shared tracks show 0.3 MB: 300000 and 330000 bytes both round to 0.3
                   ' when divided by 1,048,576.
                   Assert.Equal("       1 (0.3 MB)", form.lbl_podAndTunesMusic.Text)
                   Assert.Equal("       1 (0.3 MB)", form.lbl_podAndTunesVideos.Text)
                   ' Nine music tracks are only on the device (tracks 1, 2, 5 and 6 to 11),
                   ' totalling 3,290,000 bytes, which is 3.1 in 1,048,576-byte units.
                   Assert.Equal("       9 (3.1 MB)", form.lbl_podOnlyMusic.Text)
                   Assert.Single(playlists)
                   Assert.True(playlists(0).isMaster)
                   Assert.Equal("1A2B3C4D5E6F7081", playlists(0).PersistentID)
                   ' The master list's items are the two tracks passed to WriteLibraryXML, in
                   ' order.
                   Assert.Equal(New ArrayList From {100, 103}, playlists(0).ITunesTrackIDs)
                   GlobalVars.iPodisLoaded = False
               End Sub)
    End Sub

    <Fact>
    Public Sub IPhone_ConnectFillsTheWindow_UnplugResets_AndAnOS3PhoneConnectsNext()
        UI.Run(Sub()
                   Dim form As PodRip = TestProgram.MainForm()
                   Dim tracks As List(Of TestTrack) = DeviceBuilder.MixedTracks()
                   ' This first phone has the layout with an iTunesDB; WriteIPhone builds it
                   ' inside the folder that ConnectDevice provides.
                   TestProgram.ConnectDevice(Sub(folder) DeviceBuilder.WriteIPhone(folder, tracks, False))
                   Try
                   ' The device's database is expected to be copied into appDirectory on connect.
                   Assert.True(File.Exists(GlobalVars.appDirectory & "iTunesDB"))
                   Assert.Equal({"Test iPhone", "12", "3"}, {form.lbl_iPodName.Text, form.lbl_totalTrackCount.Text, form.lbl_iPod_Playlists.Text})
                   ' The tree's root holds the non-master lists as its children.
                   Assert.Equal({"Road Trip", "Chill"}, form.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
                   Assert.Equal(12, form.ListView2.Items.Count)
                   ' Road Trip row: 0 of its 3 tracks counted, 185000 + 200000 + 300000 ms is
                   ' 11:25, and 950000 bytes is 0.9 of 1,048,576.
                   Assert.Equal({"Road Trip", "0 / 3", "11:25", "0.9 MB"}, form.list_iPodPlaylists.Items(1).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray())
                   Assert.True(form.list_iPodPlaylists.Items(1).Checked)
                   Assert.Same(form.tab_Summary, form.TabControl1.SelectedTab)

                   TestProgram.DisconnectDevice()
                   Assert.Equal({"?", "?"}, {form.lbl_iPodName.Text, form.lbl_totalTrackCount.Text})
                   Assert.Empty(form.TreeView1.Nodes)
                   Assert.True(form.Timer1.Enabled)

                   ' A jailbroken phone keeps its tree under /var/mobile/Media; the phone after it
                   ' is read from the usual root.
                   TestProgram.ConnectDevice(Sub(folder) DeviceBuilder.WriteIPhone(Path.Combine(folder, "var", "mobile", "Media"), tracks, False))
                   Assert.Equal({"Test iPhone", "12"}, {form.lbl_iPodName.Text, form.lbl_totalTrackCount.Text})
                   TestProgram.DisconnectDevice()

                   ' The XML for the OS 3 phone holds tracks 1 and 5 (ids 101 and 105), exactly
                   ' the Chill playlist.
                   Dim xml As String = Path.Combine(Scratch, "library" & Now.Ticks & ".xml")
                   DeviceBuilder.WriteLibraryXML(xml, "/music/", {tracks(1), tracks(5)})
                   Dim savedXML As String = Settings.iTunesMusicLibraryXMLpath
                   Settings.iTunesMusicLibraryXMLpath = xml
                   TestProgram.ConnectDevice(Sub(folder) DeviceBuilder.WriteIPhone(folder, tracks, True))
                   ' The setting is restored as soon as the connect returns; the assertions below
                   ' only check what that connect produced.
                   Settings.iTunesMusicLibraryXMLpath = savedXML
                   Assert.True(GlobalVars.isIphone3type)
                   Assert.True(File.Exists(GlobalVars.appDirectory & "Dynamic.itdb"))
                   Assert.Equal({"Test iPhone", "12"}, {form.lbl_iPodName.Text, form.lbl_totalTrackCount.Text})
                   ' Tracks 1 and 5 are both music, and 310000 + 350000 = 660000 bytes, which
                   ' shows as 0.6 MB.
                   Assert.Equal("       2 (0.6 MB)", form.lbl_podAndTunesMusic.Text)
                   ' Items(2) is Chill, both of whose tracks are in the XML.
                   Assert.Equal("2 / 2", form.list_iPodPlaylists.Items(2).SubItems(1).Text)
                   Finally
                       ' Disconnecting in Finally leaves no device attached even when an assertion
                       ' above fails.
                       TestProgram.DisconnectDevice()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Raises iPodFound as the drive scan does when it finds a removable drive holding an iTunesDB.
    ''' </summary>
    Private Class FoundPodSearch
        Inherits PodSearch

        ''' <summary>
        ''' Exposes the protected OniPodFound so the test can raise the found event without a real
        ''' drive scan.
        ''' </summary>
        Public Sub Found()
            OniPodFound()
        End Sub
    End Class

    <Fact>
    Public Sub DiskModeIPod_FoundIsReadAndItsUnplugIsNoticed()
        UI.Run(Sub()
                   Dim form As PodRip = TestProgram.MainForm()
                   Dim drive As String = diskModeIPod(DeviceBuilder.MixedTracks())
                   Dim finder As New FoundPodSearch
                   ' The form's finder is replaced so the event comes from this instance; only the
                   ' existing ipod1's driveLetter is changed.
                   form.podFinder = finder
                   GlobalVars.ipod1.driveLetter = drive
                   GlobalVars.iPodIsIPhone = False
                   finder.Found()
                   Assert.Equal({"Test iPod", "12"}, {form.lbl_iPodName.Text, form.lbl_totalTrackCount.Text})
                   Assert.Equal(12, form.ListView2.Items.Count)
                   Assert.True(form.timer_iPodConnectCheck.Enabled)

                   ' Deleting the iTunesDB stands for unplugging; the test then waits until
                   ' iPodisLoaded goes false.
                   File.Delete(Path.Combine(drive, "iPod_Control", "iTunes", "iTunesDB"))
                   UI.WaitFor(Function() Not GlobalVars.iPodisLoaded)
                   Assert.Equal("?", form.lbl_iPodName.Text)
                   Assert.False(form.timer_iPodConnectCheck.Enabled)
                   Assert.True(form.Timer1.Enabled)
               End Sub)
    End Sub

End Class
