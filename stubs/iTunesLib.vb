' Stand-in for the iTunes COM type library (iTunesLib). iTunes is a host program and is not rebuilt
' here: this keeps a library of tracks and playlists in the iTunes library XML, where iTunes keeps
' it (the user's Music folder, iTunes\iTunes Music Library.xml) unless the environment variable
' ITUNES_LIBRARY_XML names another file. Where none exists it writes an empty one, in the
' tab-indented plist layout that iTunes writes, and it writes the file again after each change.
Imports System.Web
Imports System.Xml

Namespace iTunesLib

    Public Enum ITPlaylistSearchField
        ITPlaylistSearchFieldAll = 0
    End Enum

    Public Class IITTrack
        ''' <summary>
        ''' This stub uses a plain writable field, while in iTunes TrackID is a read-only property
        ''' that the application assigns.
        ''' </summary>
        Public TrackID As Integer
        Public Name As String = ""
        Public Artist As String = ""
        Public Album As String = ""
        Public Genre As String = ""
        Public PlayedCount As Integer
        Public Rating As Integer
        Public Location As String = ""
    End Class

    Public Class IITTrackCollection
        Private ReadOnly tracks As List(Of IITTrack)

        Public Sub New(ByVal tracks As List(Of IITTrack))
            Me.tracks = tracks
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return tracks.Count
            End Get
        End Property

        ''' <summary>
        ''' 1-based, as iTunes collections are.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As IITTrack
            Get
                Return tracks(index - 1)
            End Get
        End Property
    End Class

    Public Class IITPlaylist
        Public Name As String
        Public isMaster As Boolean = False
        Friend ReadOnly trackList As New List(Of IITTrack)
        Friend owner As iTunesApp

        Public ReadOnly Property Tracks As IITTrackCollection
            Get
                Return New IITTrackCollection(trackList)
            End Get
        End Property

        Public Sub AddTrack(ByVal track As IITTrack)
            trackList.Add(track)
            owner.save()
        End Sub
    End Class

    Public Class IITLibraryPlaylist
        Inherits IITPlaylist

        ''' <summary>
        ''' Tracks whose name, artist, album and genre hold every word of the text, ignoring case;
        ''' Nothing when none does.
        ''' </summary>
        Public Function Search(ByVal searchText As String, ByVal searchField As ITPlaylistSearchField) As IITTrackCollection
            Dim found As New List(Of IITTrack)
            For Each track As IITTrack In trackList
                Dim fields As String = (track.Name & " " & track.Artist & " " & track.Album & " " & track.Genre).ToUpper
                Dim matches As Boolean = True
                ' The searchField argument is ignored here, while in iTunes it selects which of
                ' the track's fields the search covers.
                For Each word As String In searchText.ToUpper.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                    If Not fields.Contains(word) Then matches = False
                Next
                If matches Then found.Add(track)
            Next
            If found.Count = 0 Then Return Nothing
            Return New IITTrackCollection(found)
        End Function

        ''' <summary>
        ''' Adds the file as a new library track named after the file.
        ''' </summary>
        Public Sub AddFile(ByVal filePath As String)
            ' This stub neither reads the file's tags nor returns anything, unlike iTunes'
            ' AddFile, which imports the file's metadata and returns an IITOperationStatus.
            If Not File.Exists(filePath) Then Exit Sub
            Dim track As New IITTrack
            track.TrackID = owner.nextTrackID()
            track.Name = Path.GetFileNameWithoutExtension(filePath)
            track.Location = Path.GetFullPath(filePath)
            AddTrack(track)
        End Sub
    End Class

    Public Class IITPlaylistCollection
        Friend ReadOnly playlists As New List(Of IITPlaylist)

        Public Function ItemByName(ByVal playlistName As String) As IITPlaylist
            For Each playlist As IITPlaylist In playlists
                If playlist.Name = playlistName Then Return playlist
            Next
            Return Nothing
        End Function
    End Class

    Public Class IITSource
        Public ReadOnly Playlists As New IITPlaylistCollection
    End Class

    Public Class iTunesApp
        Public ReadOnly LibraryPlaylist As New IITLibraryPlaylist
        Public ReadOnly LibrarySource As New IITSource
        Private ReadOnly xmlPath As String
        Private musicFolder As String

        Public Sub New()
            xmlPath = Environment.GetEnvironmentVariable("ITUNES_LIBRARY_XML")
            Dim iTunesFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyMusic), "iTunes")
            If String.IsNullOrEmpty(xmlPath) Then xmlPath = Path.Combine(iTunesFolder, "iTunes Music Library.xml")
            musicFolder = Path.Combine(Path.GetDirectoryName(Path.GetFullPath(xmlPath)), "iTunes Music") & Path.DirectorySeparatorChar
            LibraryPlaylist.Name = "Library"
            LibraryPlaylist.isMaster = True
            LibraryPlaylist.owner = Me
            LibrarySource.Playlists.playlists.Add(LibraryPlaylist)
            If File.Exists(xmlPath) Then
                load()
            Else
                Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(xmlPath)))
                save()
            End If
        End Sub

        Public ReadOnly Property LibraryXMLPath As String
            Get
                Return xmlPath
            End Get
        End Property

        Public Function CreatePlaylist(ByVal playlistName As String) As IITPlaylist
            Dim playlist As New IITPlaylist
            playlist.Name = playlistName
            playlist.owner = Me
            LibrarySource.Playlists.playlists.Add(playlist)
            save()
            Return playlist
        End Function

        Friend Function nextTrackID() As Integer
            Dim highest As Integer = 0
            For Each track As IITTrack In LibraryPlaylist.trackList
                highest = Math.Max(highest, track.TrackID)
            Next
            Return highest + 1
        End Function

#Region "Library XML"

        Private Shared Function fileUrl(ByVal localPath As String) As String
            Return "file://localhost/" & HttpUtility.UrlPathEncode(localPath.Replace("\", "/"))
        End Function

        ''' <summary>
        ''' The plist's values after each key of one dict, as text.
        ''' </summary>
        Private Shared Function readDict(ByVal dict As XmlNode) As Dictionary(Of String, XmlNode)
            Dim values As New Dictionary(Of String, XmlNode)
            For i As Integer = 0 To dict.ChildNodes.Count - 2
                If dict.ChildNodes(i).Name = "key" Then values(dict.ChildNodes(i).InnerText) = dict.ChildNodes(i + 1)
            Next
            Return values
        End Function

        Private Shared Function textOf(ByVal values As Dictionary(Of String, XmlNode), ByVal key As String) As String
            If values.ContainsKey(key) Then Return values(key).InnerText
            Return ""
        End Function

        Private Sub load()
            Dim document As New XmlDocument
            document.XmlResolver = Nothing
            Dim settings As New XmlReaderSettings
            settings.DtdProcessing = DtdProcessing.Ignore
            Using reader As XmlReader = XmlReader.Create(xmlPath, settings)
                document.Load(reader)
            End Using
            Dim library As Dictionary(Of String, XmlNode) = readDict(document.SelectSingleNode("/plist/dict"))
            Dim byID As New Dictionary(Of Integer, IITTrack)
            If library.ContainsKey("Music Folder") Then musicFolder = Uri.UnescapeDataString(library("Music Folder").InnerText.Replace("file://localhost/", ""))
            If library.ContainsKey("Tracks") Then
                For Each trackDict As XmlNode In library("Tracks").SelectNodes("dict")
                    Dim values As Dictionary(Of String, XmlNode) = readDict(trackDict)
                    Dim track As New IITTrack
                    track.TrackID = CInt(textOf(values, "Track ID"))
                    track.Name = textOf(values, "Name")
                    track.Artist = textOf(values, "Artist")
                    track.Album = textOf(values, "Album")
                    track.Genre = textOf(values, "Genre")
                    track.Location = Uri.UnescapeDataString(textOf(values, "Location").Replace("file://localhost/", ""))
                    If textOf(values, "Play Count") <> "" Then track.PlayedCount = CInt(textOf(values, "Play Count"))
                    If textOf(values, "Rating") <> "" Then track.Rating = CInt(textOf(values, "Rating"))
                    byID(track.TrackID) = track
                    LibraryPlaylist.trackList.Add(track)
                Next
            End If
            If library.ContainsKey("Playlists") Then
                For Each playlistDict As XmlNode In library("Playlists").SelectNodes("dict")
                    Dim values As Dictionary(Of String, XmlNode) = readDict(playlistDict)
                    If values.ContainsKey("Master") Then Continue For
                    Dim playlist As New IITPlaylist
                    playlist.Name = textOf(values, "Name")
                    playlist.owner = Me
                    If values.ContainsKey("Playlist Items") Then
                        For Each item As XmlNode In values("Playlist Items").SelectNodes("dict")
                            Dim trackID As Integer = CInt(textOf(readDict(item), "Track ID"))
                            If byID.ContainsKey(trackID) Then playlist.trackList.Add(byID(trackID))
                        Next
                    End If
                    LibrarySource.Playlists.playlists.Add(playlist)
                Next
            End If
        End Sub

        Private Shared Function escape(ByVal text As String) As String
            Return text.Replace("&", "&#38;").Replace("<", "&#60;").Replace(">", "&#62;")
        End Function

        ''' <summary>
        ''' Writes the library in iTunes' own line layout: one key and value a line, one tab a level.
        ''' </summary>
        Friend Sub save()
            Dim t As String = vbTab
            Dim lines As New List(Of String)
            lines.Add("<?xml version=""1.0"" encoding=""UTF-8""?>")
            lines.Add("<!DOCTYPE plist PUBLIC ""-//Apple Computer//DTD PLIST 1.0//EN"" ""http://www.apple.com/DTDs/PropertyList-1.0.dtd"">")
            lines.Add("<plist version=""1.0"">")
            lines.Add("<dict>")
            lines.Add(t & "<key>Major Version</key><integer>1</integer>")
            lines.Add(t & "<key>Music Folder</key><string>" & escape(fileUrl(musicFolder)) & "</string>")
            lines.Add(t & "<key>Tracks</key>")
            lines.Add(t & "<dict>")
            For Each track As IITTrack In LibraryPlaylist.trackList
                lines.Add(t & t & "<key>" & track.TrackID & "</key>")
                lines.Add(t & t & "<dict>")
                lines.Add(t & t & t & "<key>Track ID</key><integer>" & track.TrackID & "</integer>")
                lines.Add(t & t & t & "<key>Name</key><string>" & escape(track.Name) & "</string>")
                If track.Artist <> "" Then lines.Add(t & t & t & "<key>Artist</key><string>" & escape(track.Artist) & "</string>")
                If track.Album <> "" Then lines.Add(t & t & t & "<key>Album</key><string>" & escape(track.Album) & "</string>")
                If track.Genre <> "" Then lines.Add(t & t & t & "<key>Genre</key><string>" & escape(track.Genre) & "</string>")
                lines.Add(t & t & t & "<key>Play Count</key><integer>" & track.PlayedCount & "</integer>")
                lines.Add(t & t & t & "<key>Rating</key><integer>" & track.Rating & "</integer>")
                lines.Add(t & t & t & "<key>Location</key><string>" & escape(fileUrl(track.Location)) & "</string>")
                lines.Add(t & t & "</dict>")
            Next
            lines.Add(t & "</dict>")
            lines.Add(t & "<key>Playlists</key>")
            lines.Add(t & "<array>")
            For Each playlist As IITPlaylist In LibrarySource.Playlists.playlists
                lines.Add(t & t & "<dict>")
                lines.Add(t & t & t & "<key>Name</key><string>" & escape(playlist.Name) & "</string>")
                If playlist.isMaster Then lines.Add(t & t & t & "<key>Master</key><true/>")
                lines.Add(t & t & t & "<key>Playlist Items</key>")
                lines.Add(t & t & t & "<array>")
                For Each track As IITTrack In playlist.trackList
                    lines.Add(t & t & t & t & "<dict>")
                    lines.Add(t & t & t & t & t & "<key>Track ID</key><integer>" & track.TrackID & "</integer>")
                    lines.Add(t & t & t & t & "</dict>")
                Next
                lines.Add(t & t & t & "</array>")
                lines.Add(t & t & "</dict>")
            Next
            lines.Add(t & "</array>")
            lines.Add("</dict>")
            lines.Add("</plist>")
            File.WriteAllLines(xmlPath, lines.ToArray(), New System.Text.UTF8Encoding(False))
        End Sub

#End Region

    End Class

End Namespace
