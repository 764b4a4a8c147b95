''' <summary>
''' Holds an album title and artist as two public string fields.
''' </summary>
Public Class PodAlbum

    Public Title As String
    Public Artist As String

End Class
