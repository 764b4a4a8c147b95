''' <summary>
''' Holds one track's fields as a plain record with no methods. Counts, sizes, times and rates are
''' Integers starting at 0, and the flags start False. Track and disk numbers, counts, year and
''' rating are Strings starting empty. Name, artist, album, location and persistentID start as
''' Nothing. Dates are Date values, except dateAdded, a String, and playDate, an Integer.
''' </summary>
Public Class iTunesTrack

    Public name As String
    Public artist As String
    Public composer As String = ""
    Public album As String
    Public genre As String
    Public size As Integer = 0
    Public kind As String
    Public totalTime As Integer = 0
    Public trackNumber As String = ""
    Public trackCount As String = ""
    Public dateModified As Date
    Public dateAdded As String
    Public bitRate As Integer = 0
    Public sampleRate As Integer = 0
    Public playCount As Integer = 0
    Public playDate As Integer = 0
    Public playDateUTC As Date
    Public skipCount As Integer = 0
    Public skipDate As Date
    Public persistentID As String
    Public trackType As String
    Public location As String
    Public fileFolderCount As Integer = 0
    Public libraryFolderCount As Integer = 0
    Public isProtected As Boolean = False
    Public isPurchased As Boolean = False
    Public sortAlbumArtist As String
    Public sortArtist As String
    Public sortName As String
    Public year As String = ""
    Public trackID As Integer = 0
    Public releaseDate As Date
    Public artworkCount As Integer = 0
    Public albumRating As Integer = 0
    Public albumRatingComputed As Boolean
    Public rating As String = ""
    Public compilation As Boolean = False
    Public diskNumber As String = ""
    Public diskCount As String = ""
    Public explicit As Boolean = False

End Class
