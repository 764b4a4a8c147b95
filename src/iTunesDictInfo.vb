''' <summary>
''' Holds a name-and-artist string, a track ID and a location, defaulting to empty and zero.
''' </summary>
Public Class iTunesDictInfo
    Public nameAndArtist As String = ""
    Public trackID As Integer = 0
    Public PClocation As String = ""
End Class
