Imports System.Data.SQLite

''' <summary>
''' Reads the iPhone OS 3 library, the copies of Library.itdb, Locations.itdb and Dynamic.itdb that
''' iPhoneImporter puts in appDirectory, into GlobalVars.ipod1 where DBScanner puts an iTunesDB's
''' data, then raises OnDBParseComplete.
''' </summary>
Public Class sqliteDBParser

    ''' <summary>
    ''' Raised at the end of Parse, after GlobalVars.ipod1 holds both arrays and iPodisLoaded is
    ''' True; if a read throws, the exception leaves Parse and the event is not raised.
    ''' </summary>
    Public Event OnDBParseComplete()

    ''' <summary>
    ''' The LEFT JOINs keep every item row even without a genre, location, kind or stats row; those
    ''' columns come back as NULL and readTracks gives them defaults. The locations. and dynamic.
    ''' tables exist only after Parse attaches them.
    ''' </summary>
    Private Const trackQuery As String = _
        "SELECT item.pid, item.title, item.artist, item.album, genre_map.genre, location_kind_map.kind, " & _
        "item.total_time_ms, item.track_number, item.year, base_location.path, location.location, location.file_size, " & _
        "item_stats.play_count_user, item_stats.user_rating " & _
        "FROM item LEFT JOIN genre_map ON genre_map.id = item.genre_id " & _
        "LEFT JOIN locations.location ON location.item_pid = item.pid " & _
        "LEFT JOIN locations.base_location ON base_location.id = location.base_location_id " & _
        "LEFT JOIN location_kind_map ON location_kind_map.id = location.kind_id " & _
        "LEFT JOIN dynamic.item_stats ON item_stats.item_pid = item.pid"

    ''' <summary>
    ''' The device's own playlist, named after the device, is the one db_info points at; it comes
    ''' first.
    ''' </summary>
    Private Const playlistQuery As String = _
        "SELECT pid, name, is_hidden, pid = (SELECT primary_container_pid FROM db_info) AS is_master " & _
        "FROM container ORDER BY is_master DESC, name_order"

    Private Const playlistTracksQuery As String = _
        "SELECT item_pid FROM item_to_container WHERE container_pid = @containerPID ORDER BY physical_order"

    ''' <summary>
    ''' A path the SQLite library can open: appDirectory is written with '\' separators.
    ''' </summary>
    Private Function itdbPath(ByVal fileName As String) As String
        ' On Windows the replace changes nothing; where the separator is '/', an appDirectory of
        ' "\data\app\" gives "/data/app/Library.itdb".
        Return (GlobalVars.appDirectory & fileName).Replace("\", System.IO.Path.DirectorySeparatorChar)
    End Function

    ''' <summary>
    ''' NULL and the empty string both give the default, so a title stored as "" shows as "Unknown
    ''' Name".
    ''' </summary>
    Private Function textOrDefault(ByVal value As Object, ByVal defaultText As String) As String
        If IsDBNull(value) OrElse CStr(value) = "" Then
            Return defaultText
        End If
        Return CStr(value)
    End Function

    ''' <summary>
    ''' NULL gives 0; any other value goes through CLng, which throws InvalidCastException on text
    ''' that is not a number.
    ''' </summary>
    Private Function numberOrZero(ByVal value As Object) As Long
        If IsDBNull(value) Then
            Return 0
        End If
        Return CLng(value)
    End Function

    Public Sub Parse()
        ' The connection opens Library.itdb itself; the other two files are attached to it so that
        ' one query can join across all three.
        Dim connection As New SQLiteConnection("Data Source=" & itdbPath("Library.itdb"))
        connection.Open()
        Try
            ' One command serves both ATTACHes: only the @file value changes between them, and the
            ' aliases must match the prefixes used in trackQuery.
            Dim attach As New SQLiteCommand("ATTACH DATABASE @file AS locations", connection)
            attach.Parameters.AddWithValue("@file", itdbPath("Locations.itdb"))
            attach.ExecuteNonQuery()
            attach.CommandText = "ATTACH DATABASE @file AS dynamic"
            attach.Parameters("@file").Value = itdbPath("Dynamic.itdb")
            attach.ExecuteNonQuery()

            GlobalVars.ipod1.musicLib = readTracks(connection)
            GlobalVars.ipod1.totalSongCount = GlobalVars.ipod1.musicLib.Length
            GlobalVars.ipod1.playlists = readPlaylists(connection)
            GlobalVars.ipod1.totalPlayListCount = GlobalVars.ipod1.playlists.Length
        Finally
            ' Closes the connection even when a read throws.
            connection.Close()
        End Try

        ' Set only after both arrays are assigned, just before listeners are told.
        GlobalVars.iPodisLoaded = True
        RaiseEvent OnDBParseComplete()
    End Sub

    Private Function readTracks(ByVal connection As SQLiteConnection) As PodMusicTrack()
        Dim tracks As New ArrayList
        Dim reader As SQLiteDataReader = New SQLiteCommand(trackQuery, connection).ExecuteReader()
        While reader.Read()
            Dim track As New PodMusicTrack
            track.pid = reader("pid")
            track.Name = textOrDefault(reader("title"), "Unknown Name")
            track.Artist = textOrDefault(reader("artist"), "Unknown Artist")
            track.Album = textOrDefault(reader("album"), "Unknown Album")
            track.Genre = textOrDefault(reader("genre"), "Unknown Genre")
            track.Filetype = textOrDefault(reader("kind"), "Unknown Type")
            ' Device paths use ':' as the separator, as in an iTunesDB: "iTunes_Control/Music" and
            ' "F03/ABCD.mp3" give ":iTunes_Control:Music:F03:ABCD.mp3".
            track.FileSource = ":" & (textOrDefault(reader("path"), "iTunes_Control/Music") & "/" & textOrDefault(reader("location"), "")).Replace("/", ":")
            track.byteSize = numberOrZero(reader("file_size"))
            ' The same scaling as DBScanner, so sizes show alike for both kinds of database.
            track.Size = track.byteSize * 0.0009536743160000001
            ' Adds to whatever total ipod1 already holds; nothing in this class resets it before
            ' the loop.
            GlobalVars.ipod1.totalTrackSize = GlobalVars.ipod1.totalTrackSize + track.Size
            track.timeInMillis = numberOrZero(reader("total_time_ms"))
            ' CLng rounds to the nearest whole second, with halves going to even: 183600 ms gives
            ' 184 and 2500 ms gives 2, so getTime receives 184000 and 2000.
            track.timeInSeconds = CLng(track.timeInMillis / 1000)
            track.Time = DBScanner.getTime(track.timeInSeconds * 1000)
            track.TrackNumberInAlbum = numberOrZero(reader("track_number"))
            track.Year = numberOrZero(reader("year"))
            track.playCount = numberOrZero(reader("play_count_user"))
            track.Stars = numberOrZero(reader("user_rating"))
            ' Contains is case-sensitive; the "Unknown Type" default holds none of the tested
            ' words, so a track without a kind gets none of these flags set to True.
            If track.Filetype.Contains("Purchased") Then
                track.isPurchased = True
            End If
            ' The flags come from the kind text, as DBScanner sets them.
            track.isProtected = track.Filetype.Contains("Protected")
            ' "audio" is tested first, so a kind that holds both words counts as music and not as
            ' video.
            If track.Filetype.Contains("audio") Then
                track.isMusic = True
            ElseIf track.Filetype.Contains("video") Then
                track.isVideo = True
            End If
            tracks.Add(track)
        End While
        reader.Close()
        Return tracks.ToArray(GetType(PodMusicTrack))
    End Function

    ''' <summary>
    ''' Works in two passes. Every container row is read and that reader is closed. Then one
    ''' parameterized command is rerun for each playlist to fill its track PIDs.
    ''' </summary>
    Private Function readPlaylists(ByVal connection As SQLiteConnection) As PodPlaylist()
        Dim playlists As New ArrayList
        Dim reader As SQLiteDataReader = New SQLiteCommand(playlistQuery, connection).ExecuteReader()
        While reader.Read()
            Dim playlist As New PodPlaylist
            playlist.containerPID = reader("pid")
            playlist.Name = textOrDefault(reader("name"), "")
            playlist.isHidden = numberOrZero(reader("is_hidden")) <> 0
            ' SQLite returns the comparison in playlistQuery as 1 or 0, or as NULL when db_info
            ' gives no primary_container_pid; numberOrZero turns NULL into False.
            playlist.isMasterList = numberOrZero(reader("is_master")) <> 0
            ' The device name comes from the master playlist; if there is no such row, ipodName
            ' keeps its earlier value.
            If playlist.isMasterList Then
                GlobalVars.ipod1.ipodName = playlist.Name
            End If
            playlists.Add(playlist)
        End While
        reader.Close()

        Dim tracksCommand As New SQLiteCommand(playlistTracksQuery, connection)
        tracksCommand.Parameters.Add(New SQLiteParameter("@containerPID"))
        For Each playlist As PodPlaylist In playlists
            tracksCommand.Parameters("@containerPID").Value = playlist.containerPID
            Dim trackReader As SQLiteDataReader = tracksCommand.ExecuteReader()
            While trackReader.Read()
                ' GetInt64 yields Longs, which match the element type given to ToArray below.
                playlist.tempTrackPID.Add(trackReader.GetInt64(0))
            End While
            trackReader.Close()
            playlist.trackPIDs = playlist.tempTrackPID.ToArray(GetType(Long))
            ' trackPIDs hold item pids, which match PodMusicTrack.pid and not positions in
            ' musicLib.
            playlist.NumberOfTracks = playlist.trackPIDs.Length
        Next
        Return playlists.ToArray(GetType(PodPlaylist))
    End Function

End Class
