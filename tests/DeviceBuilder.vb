Imports System.Data.SQLite
Imports System.Text

''' <summary>
''' The one record that both databases, the music files and the library XML are built from, so every
''' expected value in the tests can be traced back to these fields.
''' </summary>
Public Class TestTrack
    Public Id As Integer
    Public Name As String
    Public Artist As String
    Public Album As String
    Public Genre As String
    Public Kind As String
    Public Millis As Integer
    Public TrackNumber As Integer
    Public PlayCount As Integer
    ''' <summary>
    ''' Written into the iTunesDB as a single byte via CByte, so a value above 255 overflows there;
    ''' the .itdb path stores it as is.
    ''' </summary>
    Public Stars As Integer
    ''' <summary>Below the control folder's Music folder, e.g. "F01/T3.m4a".</summary>
    Public FileName As String
    Public Bytes As Integer
End Class

Public Class TestPlaylist
    Public Name As String
    Public IsMaster As Boolean
    Public TrackIds As Integer()
End Class

''' <summary>
''' Writes a device's file tree as the tests' input: the tracks' files, and the music database as an
''' iTunesDB or as iPhone OS 3's Library/Locations/Dynamic.itdb; and an iTunes library XML.
''' </summary>
Public Module DeviceBuilder

    ''' <summary>
    ''' Twelve tracks of mixed kinds: music, protected music, video, protected video.
    ''' </summary>
    Public Function MixedTracks() As List(Of TestTrack)
        ' Template rows: name, artist, album, genre, kind, length in ms and track number; the kind
        ' text also picks the file extension.
        Dim rows As String()() = {
            New String() {"Morning Light", "The Larks", "Dawn", "Pop", "MPEG audio file", "185000", "1"},
            New String() {"Harbour Song", "Sea Shanty Crew", "Tides", "Folk", "AAC audio file", "241000", "2"},
            New String() {"Locked Groove", "DRM Band", "Vault", "Rock", "Protected AAC audio file", "200000", "3"},
            New String() {"Clip One", "Video Star", "Clips", "Pop", "MPEG-4 video file", "300000", "0"},
            New String() {"Secret Movie", "Studio", "Films", "Drama", "Protected MPEG-4 video file", "3725000", "0"},
            New String() {"Evening Tide", "The Larks", "Dusk", "Pop", "MPEG audio file", "199000", "12"}}
        Dim tracks As New List(Of TestTrack)
        For i As Integer = 0 To 11
            ' Indexes 6 to 11 all reuse the last row, taking its MPEG audio kind, length and track
            ' number.
            Dim row As String() = rows(Math.Min(i, 5))
            ' Ids run 100 to 111, play count equals the index, only track 0 has stars (80), and
            ' sizes grow by 10000: track 2 has id 102, two plays and 320000 bytes.
            Dim track As New TestTrack With {.Id = 100 + i, .Name = row(0), .Artist = row(1), .Album = row(2), .Genre = row(3), .Kind = row(4), .Millis = CInt(row(5)), .TrackNumber = CInt(row(6)), .PlayCount = i, .Stars = If(i = 0, 80, 0), .Bytes = 300000 + 10000 * i}
            If i > 5 Then
                track.Name = "Song " & i
                track.Artist = "Filler"
                track.Genre = "Jazz"
            End If
            ' Contains is case-sensitive: the two video kinds get .m4v, the two AAC kinds .m4a,
            ' and MPEG audio .mp3.
            Dim extension As String = If(track.Kind.Contains("video"), ".m4v", If(track.Kind.Contains("AAC"), ".m4a", ".mp3"))
            ' Folders cycle by i Mod 3, so track 2 is "F02/T2.m4a" and track 10 is "F01/T10.mp3".
            track.FileName = "F0" & (i Mod 3) & "/T" & i & extension
            tracks.Add(track)
        Next
        Return tracks
    End Function

    Public Function Playlists(ByVal deviceName As String, ByVal tracks As List(Of TestTrack)) As List(Of TestPlaylist)
        ' The extra lists take tracks 0, 1, 2, 3 and 5 by position, so a list of fewer than six
        ' tracks throws here.
        Return New List(Of TestPlaylist) From {
            New TestPlaylist With {.Name = deviceName, .IsMaster = True, .TrackIds = tracks.Select(Function(t) t.Id).ToArray()},
            New TestPlaylist With {.Name = "Road Trip", .TrackIds = New Integer() {tracks(0).Id, tracks(2).Id, tracks(3).Id}},
            New TestPlaylist With {.Name = "Chill", .TrackIds = New Integer() {tracks(1).Id, tracks(5).Id}}}
    End Function

    Public Sub WriteMusicFiles(ByVal controlFolder As String, ByVal tracks As List(Of TestTrack))
        For Each track As TestTrack In tracks
            Dim filePath As String = Path.Combine(controlFolder, "Music", track.FileName)
            Directory.CreateDirectory(Path.GetDirectoryName(filePath))
            ' Each file is Bytes copies of Id Mod 256 (100 for track 0); only the size matters,
            ' and existing files are overwritten.
            File.WriteAllBytes(filePath, Enumerable.Repeat(CByte(track.Id Mod 256), track.Bytes).ToArray())
        Next
    End Sub

    ''' <summary>
    ''' A string record: 40 header bytes, then the text as UTF-16 little-endian, so "Morning Light"
    ''' gives 26 text bytes and a 66-byte record.
    ''' </summary>
    Private Function mhod(ByVal type As Integer, ByVal text As String) As Byte()
        Dim textBytes As Byte() = Encoding.Unicode.GetBytes(text)
        Dim record As New MemoryStream
        Dim writer As New BinaryWriter(record)
        ' The header-length field says 24 although 40 bytes precede the text; the total length
        ' counts all 40.
        writer.Write(Encoding.ASCII.GetBytes("mhod")) : writer.Write(24) : writer.Write(40 + textBytes.Length) : writer.Write(type)
        ' Twelve zeros put the text length at offset 28, the spot that
        ' DBScanner_LengthPastTheEnd_IsRefused overwrites.
        writer.Write(New Byte(11) {}) : writer.Write(textBytes.Length) : writer.Write(New Byte(7) {}) : writer.Write(textBytes)
        Return record.ToArray()
    End Function

    ''' <summary>
    ''' A record: tag, header length, total length, one more header number, the rest of a header of
    ''' headerLength bytes (extra, then zeros), then the body.
    ''' </summary>
    Private Function chunk(ByVal tag As String, ByVal headerLength As Integer, ByVal number As Integer, ByVal extra As Byte(), ByVal body As Byte()) As Byte()
        Dim record As New MemoryStream
        Dim writer As New BinaryWriter(record)
        writer.Write(Encoding.ASCII.GetBytes(tag)) : writer.Write(headerLength) : writer.Write(headerLength + body.Length) : writer.Write(number)
        ' New Byte(n) has n + 1 elements, so the padding is headerLength - 16 - extra.Length zeros
        ' and the header is exactly headerLength bytes; an extra longer than headerLength - 16
        ' makes the bound below -1 and throws.
        writer.Write(extra) : writer.Write(New Byte(headerLength - 17 - extra.Length) {}) : writer.Write(body)
        Return record.ToArray()
    End Function

    ''' <summary>
    ''' Each track becomes an mhit with six string records, and each playlist an mhyp with one mhip
    ''' per track; the two lists go into mhsd sets under an mhbd root.
    ''' </summary>
    Public Function ITunesDB(ByVal tracks As List(Of TestTrack), ByVal playlists As List(Of TestPlaylist), ByVal controlFolderName As String) As Byte()
        Dim trackRecords As New MemoryStream
        For Each track As TestTrack In tracks
            Dim fields As New MemoryStream
            Dim writer As New BinaryWriter(fields)
            ' These 92 bytes of fixed mhit fields are padded by chunk to 156; the star byte lands
            ' at record offset 31, and four zeros later come size, length and track number.
            writer.Write(track.Id) : writer.Write(1) : writer.Write(44100) : writer.Write(New Byte(2) {}) : writer.Write(CByte(track.Stars))
            writer.Write(New Byte(3) {}) : writer.Write(track.Bytes) : writer.Write(track.Millis) : writer.Write(track.TrackNumber) : writer.Write(12)
            writer.Write(2009) : writer.Write(128) : writer.Write(New Byte(19) {}) : writer.Write(track.PlayCount) : writer.Write(New Byte(19) {}) : writer.Write(0)
            ' Types 1 to 6 are name, path, album, artist, genre and kind; with iPod_Control,
            ' "F02/T2.m4a" becomes ":iPod_Control:Music:F02:T2.m4a".
            Dim strings As Byte() = mhod(1, track.Name).Concat(mhod(2, ":" & controlFolderName & ":Music:" & track.FileName.Replace("/", ":"))).Concat(mhod(3, track.Album)).Concat(mhod(4, track.Artist)).Concat(mhod(5, track.Genre)).Concat(mhod(6, track.Kind)).ToArray()
            Dim record As Byte() = chunk("mhit", 156, 6, fields.ToArray(), strings)
            trackRecords.Write(record, 0, record.Length)
        Next
        Dim playlistRecords As New MemoryStream
        For Each playlist As TestPlaylist In playlists
            Dim items As New MemoryStream
            For Each id As Integer In playlist.TrackIds
                ' A bare 76-byte header: eight zeros, then the track id, which lands at offset 24.
                Dim item As Byte() = chunk("mhip", 76, 0, New Byte(7) {}.Concat(BitConverter.GetBytes(id)).ToArray(), New Byte() {})
                items.Write(item, 0, item.Length)
            Next
            Dim extra As Byte() = BitConverter.GetBytes(playlist.TrackIds.Length).Concat(New Byte() {If(playlist.IsMaster, CByte(1), CByte(0))}).ToArray()
            ' The mhyp extra holds the item count and a master-flag byte; the body is the name
            ' record followed by every mhip.
            Dim record As Byte() = chunk("mhyp", 108, 1, extra, mhod(1, playlist.Name).Concat(items.ToArray()).ToArray())
            playlistRecords.Write(record, 0, record.Length)
        Next
        ' Only the mhlt's tag and header length are kept: the track count takes the total-length
        ' slot, and 80 zeros bring the header back to 92 bytes before the mhit records.
        Dim trackSet As Byte() = chunk("mhsd", 96, 1, New Byte() {}, chunk("mhlt", 92, 0, New Byte() {}, New Byte() {}).Take(8).Concat(BitConverter.GetBytes(tracks.Count)).Concat(New Byte(79) {}).Concat(trackRecords.ToArray()).ToArray())
        ' Sets are numbered 1 for tracks, 3 for this one with a 20-byte zero body, and 2 for
        ' playlists, and they are joined in that order.
        Dim otherSet As Byte() = chunk("mhsd", 96, 3, New Byte() {}, New Byte(19) {})
        Dim playlistSet As Byte() = chunk("mhsd", 96, 2, New Byte() {}, chunk("mhlp", 92, 0, New Byte() {}, New Byte() {}).Take(8).Concat(BitConverter.GetBytes(playlists.Count)).Concat(New Byte(79) {}).Concat(playlistRecords.ToArray()).ToArray())
        Dim sets As Byte() = trackSet.Concat(otherSet).Concat(playlistSet).ToArray()
        ' The root's extra is four zeros, then 3, equal to the number of mhsd sets in its body.
        Return chunk("mhbd", 104, 0, New Byte(3) {}.Concat(BitConverter.GetBytes(3)).ToArray(), sets)
    End Function

    ''' <summary>
    ''' An iPhone with older firmware (iTunesDB) or, with itdb set, with iPhone OS 3's .itdb files.
    ''' </summary>
    Public Sub WriteIPhone(ByVal deviceFolder As String, ByVal tracks As List(Of TestTrack), ByVal itdb As Boolean)
        ' The phone tree is under iTunes_Control, and the same name is passed into the iTunesDB
        ' paths so they point at these files.
        Dim control As String = Path.Combine(deviceFolder, "iTunes_Control")
        WriteMusicFiles(control, tracks)
        Directory.CreateDirectory(Path.Combine(control, "iTunes"))
        If itdb Then
            ' The .itdb files go into a folder named iTunes Library.itlp, which WriteItdb creates;
            ' both branches name the device "Test iPhone".
            WriteItdb(Path.Combine(control, "iTunes", "iTunes Library.itlp"), tracks, Playlists("Test iPhone", tracks))
        Else
            File.WriteAllBytes(Path.Combine(control, "iTunes", "iTunesDB"), ITunesDB(tracks, Playlists("Test iPhone", tracks), "iTunes_Control"))
        End If
    End Sub

    Private Sub execute(ByVal connection As SQLiteConnection, ByVal sql As String, ParamArray ByVal values As Object())
        Dim command As New SQLiteCommand(sql, connection)
        For i As Integer = 0 To values.Length - 1
            command.Parameters.AddWithValue("@p" & i, values(i))
        Next
        command.ExecuteNonQuery()
    End Sub

    Private Function openNew(ByVal filePath As String) As SQLiteConnection
        ' Opening a missing path creates an empty database; CREATE TABLE fails if the file already
        ' has these tables, so each folder is written once.
        Dim connection As New SQLiteConnection("Data Source=" & filePath)
        connection.Open()
        Return connection
    End Function

    ''' <summary>
    ''' Library.itdb, Locations.itdb and Dynamic.itdb share item pids of 9000 plus the track id, so
    ''' track 102 is item 9102 in all three.
    ''' </summary>
    Public Sub WriteItdb(ByVal folder As String, ByVal tracks As List(Of TestTrack), ByVal playlists As List(Of TestPlaylist))
        Directory.CreateDirectory(folder)
        ' Kinds and genres keep first-seen order with ids from 1: for MixedTracks, MPEG audio file
        ' is kind 1, Protected MPEG-4 video file is kind 5, Pop is genre 1 and Jazz is genre 5.
        Dim kinds As List(Of String) = tracks.Select(Function(t) t.Kind).Distinct().ToList()
        Dim genres As List(Of String) = tracks.Select(Function(t) t.Genre).Distinct().ToList()
        Using library As SQLiteConnection = openNew(Path.Combine(folder, "Library.itdb"))
            execute(library, "CREATE TABLE db_info (pid INTEGER, primary_container_pid INTEGER);" &
                "CREATE TABLE container (pid INTEGER PRIMARY KEY, distinguished_kind INTEGER, name TEXT, name_order INTEGER, is_hidden INTEGER);" &
                "CREATE TABLE item_to_container (item_pid INTEGER, container_pid INTEGER, physical_order INTEGER, shuffle_order INTEGER);" &
                "CREATE TABLE genre_map (id INTEGER PRIMARY KEY, genre TEXT, genre_order INTEGER);" &
                "CREATE TABLE location_kind_map (id INTEGER PRIMARY KEY, kind TEXT);" &
                "CREATE TABLE item (pid INTEGER PRIMARY KEY, media_kind INTEGER, year INTEGER, total_time_ms REAL, track_number INTEGER, genre_id INTEGER, title TEXT, artist TEXT, album TEXT)")
            For i As Integer = 0 To kinds.Count - 1
                execute(library, "INSERT INTO location_kind_map VALUES (@p0, @p1)", i + 1, kinds(i))
            Next
            For i As Integer = 0 To genres.Count - 1
                execute(library, "INSERT INTO genre_map VALUES (@p0, @p1, 0)", i + 1, genres(i))
            Next
            For Each track As TestTrack In tracks
                ' media_kind 1 and year 2009 are fixed; genre_id is the 1-based position from
                ' above, e.g. 3 for Rock.
                execute(library, "INSERT INTO item VALUES (@p0, 1, 2009, @p1, @p2, @p3, @p4, @p5, @p6)", 9000 + track.Id, track.Millis, track.TrackNumber, genres.IndexOf(track.Genre) + 1, track.Name, track.Artist, track.Album)
            Next
            For i As Integer = 0 To playlists.Count - 1
                ' Container pids start at 500 in list order, name_order is the position, and only
                ' a master is written hidden.
                execute(library, "INSERT INTO container VALUES (@p0, 0, @p1, @p2, @p3)", 500 + i, playlists(i).Name, i, If(playlists(i).IsMaster, 1, 0))
                ' db_info gets a row only for a master, pointing at its pid; with no master it
                ' stays empty.
                If playlists(i).IsMaster Then execute(library, "INSERT INTO db_info VALUES (1, @p0)", 500 + i)
                For position As Integer = 0 To playlists(i).TrackIds.Length - 1
                    ' physical_order is the position in the playlist and shuffle_order stays NULL;
                    ' Road Trip gives items 9100, 9102 and 9103 at 0, 1 and 2 under container 501.
                    execute(library, "INSERT INTO item_to_container VALUES (@p0, @p1, @p2, NULL)", 9000 + playlists(i).TrackIds(position), 500 + i, position)
                Next
            Next
        End Using
        Using locations As SQLiteConnection = openNew(Path.Combine(folder, "Locations.itdb"))
            ' Each location is relative to base location 1, iTunes_Control/Music, and keeps
            ' FileName's forward slashes.
            execute(locations, "CREATE TABLE base_location (id INTEGER PRIMARY KEY, path TEXT); INSERT INTO base_location VALUES (1, 'iTunes_Control/Music');" &
                "CREATE TABLE location (item_pid INTEGER, sub_id INTEGER, base_location_id INTEGER, location_type INTEGER, location TEXT, extension INTEGER, kind_id INTEGER, date_created INTEGER, file_size INTEGER)")
            For Each track As TestTrack In tracks
                ' kind_id uses the same 1-based kinds and file_size repeats Bytes, so track 2 is
                ' stored with kind 3 and 320000.
                execute(locations, "INSERT INTO location VALUES (@p0, 0, 1, 0, @p1, 0, @p2, 0, @p3)", 9000 + track.Id, track.FileName, kinds.IndexOf(track.Kind) + 1, track.Bytes)
            Next
        End Using
        Using dynamic As SQLiteConnection = openNew(Path.Combine(folder, "Dynamic.itdb"))
            execute(dynamic, "CREATE TABLE item_stats (item_pid INTEGER PRIMARY KEY, play_count_user INTEGER, user_rating INTEGER)")
            For Each track As TestTrack In tracks
                execute(dynamic, "INSERT INTO item_stats VALUES (@p0, @p1, @p2)", 9000 + track.Id, track.PlayCount, track.Stars)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' An iTunes library XML in iTunes' own layout that holds the given tracks.
    ''' </summary>
    Public Sub WriteLibraryXML(ByVal xmlPath As String, ByVal musicFolder As String, ByVal tracks As IEnumerable(Of TestTrack))
        Dim t As String = vbTab
        Dim xml As New StringBuilder
        xml.AppendLine("<?xml version=""1.0"" encoding=""UTF-8""?>").AppendLine("<plist version=""1.0"">").AppendLine("<dict>")
        xml.AppendLine(t & "<key>Music Folder</key><string>file://localhost/" & musicFolder.Replace(" ", "%20") & "</string>")
        xml.AppendLine(t & "<key>Tracks</key>").AppendLine(t & "<dict>")
        For Each track As TestTrack In tracks
            xml.AppendLine(t & t & "<key>" & track.Id & "</key>").AppendLine(t & t & "<dict>")
            xml.AppendLine(t & t & t & "<key>Track ID</key><integer>" & track.Id & "</integer>")
            xml.AppendLine(t & t & t & "<key>Name</key><string>" & track.Name & "</string>")
            xml.AppendLine(t & t & t & "<key>Artist</key><string>" & track.Artist & "</string>")
            xml.AppendLine(t & t & t & "<key>Location</key><string>file://localhost/" & musicFolder & track.Name & "</string>")
            xml.AppendLine(t & t & "</dict>")
        Next
        xml.AppendLine(t & "</dict>").AppendLine(t & "<key>Playlists</key>").AppendLine(t & "<array>")
        ' A single master playlist, Library, lists every given track in the order of the Tracks
        ' dict.
        xml.AppendLine(t & t & "<dict>").AppendLine(t & t & t & "<key>Name</key><string>Library</string>").AppendLine(t & t & t & "<key>Master</key><true/>")
        xml.AppendLine(t & t & t & "<key>Playlist Persistent ID</key><string>1A2B3C4D5E6F7081</string>")
        xml.AppendLine(t & t & t & "<key>Playlist Items</key>").AppendLine(t & t & t & "<array>")
        For Each track As TestTrack In tracks
            xml.AppendLine(t & t & t & t & "<dict>").AppendLine(t & t & t & t & t & "<key>Track ID</key><integer>" & track.Id & "</integer>").AppendLine(t & t & t & t & "</dict>")
        Next
        xml.AppendLine(t & t & t & "</array>").AppendLine(t & t & "</dict>").AppendLine(t & "</array>").AppendLine("</dict>").AppendLine("</plist>")
        Directory.CreateDirectory(Path.GetDirectoryName(xmlPath))
        File.WriteAllText(xmlPath, xml.ToString())
    End Sub
End Module
