''' <summary>
''' The iTunes library as the program holds it. GlobalVars.initiateGlobalVars creates it; the tracks
''' and playlists themselves are read from the library XML by iTunesXMLreader.
''' </summary>
Public Class itunesMusicLib
End Class
