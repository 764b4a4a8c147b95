''' <summary>
''' The connected device and what was read from its database: musicLib and trackIDref are parallel
''' arrays, playlists(0) becomes the root of the playlist tree.
''' </summary>
Public Class PodObject
    Public musicLib() As PodMusicTrack
    Public playlists() As PodPlaylist
    Public trackIDref() As Integer
    Public totalSongCount As Integer = 0
    Public totalPlayListCount As Integer = 0
    Public totalTrackSize As Long = 0
    Public ipodName As String = ""
    ''' <summary>
    ''' Letter and colon of a disk-mode iPod, for example "E:". Nothing for an iPhone.
    ''' </summary>
    Public driveLetter As String
    ''' <summary>
    ''' Hundredths of a gigabyte, as getPodInfo stores it.
    ''' </summary>
    Public driveCapacity As Integer = 0
End Class
