' Parses a binary iTunesDB file into GlobalVars.ipod1. The file is read from an iPod drive, or
' from the copy an iPhone import leaves in the app directory. Scan opens the file, walks the
' top-level header and its datasets, and passes dataset 1 to ScanMusicTracks and dataset 2 to
' ScanPlayLists. Both read forward from the one shared reader, so each must stop exactly at the
' end of what it consumed. Lengths taken from the file go through checkedCount before they size an
' array or a skip. PodMusicTrack and PodPlaylist hold the parsed results.
Imports System.IO
Imports System.Text
Imports System.Math


Public Class DBScanner


    ''' <summary>
    ''' Reader whose position is the single parse cursor; every helper and scan method advances it,
    ''' so skipping one byte too few or too many misaligns every later field.
    ''' </summary>
    Private pod As BinaryReader
    Private Pod_hex As String
    Private byteVal As Byte
    Private thisByte As Byte
    Private ZeroByte As Byte
    Private OneByte As Byte
    Private CurrentRecNum As Integer
    Private thisGroupHeaderName As String
    Private thisRecNum As Integer
    Private thisNumGroups As Integer
    Private thisLVitem As ListViewItem
    Private musicAlbumArtist As String
    Private thisDataRecordBigEndian As String
    Private strChars() As Char
    Private OddChars() As Char
    Private thisAlbumName As String
    Private thisMusicGroup As ListViewGroup
    Private dirString As String
    Dim iPodDBfile As FileStream
    Dim isPhone As Boolean = False

    Public Event OnDBScanComplete()


    ''' <summary>
    ''' Shows NUL characters as "." and wraps every other character in parentheses; for example "A"
    ''' followed by a NUL gives "(A).". Uses the strChars field as scratch space.
    ''' </summary>
    Public Function ZerosToDots(ByVal zerosStr As String) As String
        strChars = zerosStr.ToCharArray()
        Dim thisStr As String = ""
        For i As Integer = 0 To strChars.Length - 1
            If AscW(strChars(i)) = 0 Then
                thisStr = thisStr & "."
            Else
                thisStr = thisStr & "(" & strChars(i) & ")"
            End If
        Next
        Return thisStr


    End Function


    ''' <summary>
    ''' Keeps only the characters at even indexes (0, 2, 4...) and turns NULs into "."; for A, NUL,
    ''' B, NUL, index 0 gives "A" and index 2 gives "B", so the result is "AB".
    ''' </summary>
    Private Function zerosAndChars(ByVal zerosStr As String) As String
        Dim thisStr As String = ""
        For i As Integer = 0 To zerosStr.Length - 1
            If (i + 1) Mod 2 = 0 Then

                'do nothing
            Else
                If AscW(zerosStr.Substring(i, 1)) = 0 Then
                    thisStr = thisStr & "."
                Else
                    thisStr = thisStr & zerosStr.Substring(i, 1)
                End If

            End If
        Next
        Return thisStr
    End Function

    ''' <summary>
    ''' Maps each byte straight to the character with that code, with no text decoding, so numBytes
    ''' bytes give numBytes characters.
    ''' </summary>
    Private Function readChars(ByVal numBytes As Integer) As String
        Dim thisStr As String = ""
        For i As Integer = 0 To numBytes - 1
            thisStr = thisStr & ChrW(pod.ReadByte)
        Next
        Return thisStr
    End Function

    ''' <summary>
    ''' Reads numBytes / 2 little-endian 16-bit code units, one character each; for example 10 bytes
    ''' give 5 characters. The length is range-checked before any read.
    ''' </summary>
    Private Function readUnicodeChars(ByVal numBytes As Integer) As String
        checkedCount(numBytes)
        Dim thisStr As String = ""
        For i As Double = 0 To (numBytes / 2) - 1
            thisStr = thisStr & ChrW(pod.ReadUInt16)
        Next
        Return thisStr
    End Function

    ''' <summary>
    ''' Throws InvalidDataException when count is negative or larger than the bytes still unread. A
    ''' corrupt length then cannot size a huge array or read past the end.
    ''' </summary>
    Private Function checkedCount(ByVal count As Long) As Integer
        If count < 0 OrElse count > pod.BaseStream.Length - pod.BaseStream.Position Then
            Throw New InvalidDataException("iTunesDB count or length is out of range.")
        End If
        Return CInt(count)
    End Function

    ''' <summary>
    ''' Callers mostly ignore the result and use this to skip fields they don't keep.
    ''' </summary>
    Private Function readRecordBytes(ByVal count As Long) As Byte()
        Return pod.ReadBytes(checkedCount(count))
    End Function

    ''' <summary>
    ''' Formats milliseconds as m:ss, or as h:mm:ss from one hour up. For 65000 the result is 1
    ''' minute, seconds padded to "05", giving "1:05". For 3723000 there are 62 minutes, so hours is
    ''' 1 and minutes 2 is padded to "02"; seconds 3 becomes "03", giving "1:02:03".
    ''' </summary>
    Public Shared Function getTime(ByVal millis As Long) As String
        Dim minutes As String = ""
        Dim hours As Integer = 0
        Dim wholeMinutes As Integer = millis \ 60000
        If wholeMinutes > 59 Then
            hours = wholeMinutes \ 60
            minutes = CStr(hours) & ":"
            wholeMinutes = wholeMinutes Mod 60
            If wholeMinutes < 10 Then
                minutes = minutes & "0" & wholeMinutes.ToString & ":"
            Else
                minutes = minutes & wholeMinutes.ToString & ":"
            End If
        End If

        ' Seconds left after the whole minutes; integer division drops the leftover milliseconds.
        Dim secondsPart As Double = (millis Mod 60000) \ 1000
        Dim seconds As String
        If secondsPart < 10 Then
            seconds = "0" & CStr(secondsPart)
        Else
            seconds = CStr(secondsPart)
        End If
        ' In the hours branch the padded minutes and their colon are already in place, so only the
        ' seconds are added.
        If hours = 0 Then
            minutes = minutes & CStr(wholeMinutes) & ":" & seconds
        Else
            minutes = minutes & seconds
        End If

        Return minutes

    End Function


    ''' <summary>
    ''' Hex does not pad, so a byte of 5 adds "5" and the result is 8 to 16 characters long.
    ''' </summary>
    Private Function GetHex() As String
        Dim val As String = ""
        Dim i As Integer = 0
        For i = 0 To 7
            val = val & Hex(pod.ReadByte())
        Next
        Return val
    End Function

    ''' <summary>
    ''' Reads totalSongCount track records in order, starting at the first one as Scan leaves the
    ''' reader. Each record is a fixed-layout header followed by numDataRecs data records. The
    ''' finished arrays go to ipod1.musicLib and ipod1.trackIDref.
    ''' </summary>
    Private Sub ScanMusicTracks()

        ' Bounding the count by the bytes left keeps a corrupt count from allocating huge arrays;
        ' a count of 0 gives empty arrays.
        Dim loopCount As Integer = checkedCount(GlobalVars.ipod1.totalSongCount)

        Dim iTunesTrackIDs(loopCount - 1) As Integer

        Dim MusicTrack(loopCount - 1) As PodMusicTrack
        For j As Integer = 0 To GlobalVars.ipod1.totalSongCount - 1
            MusicTrack(j) = New PodMusicTrack()

            Dim thisChunk As String = New String(pod.ReadChars(4))
            Dim chunkLen As Integer = pod.ReadUInt32
            Dim chunkFullLen As Integer = pod.ReadUInt32
            Dim numDataRecs As Integer = pod.ReadUInt32


            MusicTrack(j).TrackIDNum = pod.ReadUInt32
            iTunesTrackIDs(j) = MusicTrack(j).TrackIDNum

            Dim bitrate As Integer = pod.ReadUInt32
            Dim sampleRate As Integer = pod.ReadUInt32  'don't use yet...
            pod.ReadBytes(3)
            MusicTrack(j).Stars = pod.ReadByte
            pod.ReadBytes(4)
            MusicTrack(j).byteSize = pod.ReadUInt32
            ' Scaled by a fixed factor and stored in an Integer field, so the fraction is rounded
            ' on assignment; the rounded value is what adds to ipod1.totalTrackSize.
            MusicTrack(j).Size = (MusicTrack(j).byteSize) * 0.0009536743160000001
            GlobalVars.ipod1.totalTrackSize = GlobalVars.ipod1.totalTrackSize + MusicTrack(j).Size
            MusicTrack(j).timeInMillis = pod.ReadUInt32
            ' CLng rounds to nearest with ties to even, so 1500 ms and 2500 ms both give 2
            ' seconds. Time is formatted from these whole seconds, not from the raw milliseconds.
            MusicTrack(j).timeInSeconds = CLng(MusicTrack(j).timeInMillis / 1000)
            MusicTrack(j).Time = getTime(MusicTrack(j).timeInSeconds * 1000)
            MusicTrack(j).TrackNumberInAlbum = pod.ReadUInt32
            MusicTrack(j).TotalTracksInAlbum = pod.ReadUInt32
            MusicTrack(j).Year = pod.ReadUInt32
            MusicTrack(j).bitrate = pod.ReadUInt32
            pod.ReadBytes(20)
            MusicTrack(j).playCount = pod.ReadUInt32
            pod.ReadBytes(20)
            Dim ipodNewtime = New Date(1904, 1, 1, 0, 0, 0, 0)   'set base ipod time
            ' The stored value counts seconds from the base time, so 86400 lands one day after it.
            MusicTrack(j).dateAdded = ipodNewtime.AddSeconds(pod.ReadUInt32())   'add seconds since the base ipod time.


            ' The fields read so far take 108 bytes of the header (ID, UInt32s and skipped bytes),
            ' so this skips the rest of a chunkLen-byte header. A chunkLen below 108 gives a
            ' negative count, which checkedCount rejects.
            readRecordBytes(chunkLen - 108)
            ' These defaults remain when the track has no data record of the matching type.
            MusicTrack(j).Album = "Unknown Album"
            MusicTrack(j).Artist = "Unknown Artist"
            MusicTrack(j).Name = "Unknown Name"
            MusicTrack(j).Genre = "Unknown Genre"
            MusicTrack(j).Filetype = "Unknown Type"

            For i As Integer = 0 To numDataRecs - 1
                Dim thisDataChunkID As String = New String(pod.ReadChars(4))
                Dim totalLen As UInt32 = pod.ReadUInt32
                Dim thisDataLen As UInt32 = pod.ReadUInt32
                Dim metaData As UInt32 = pod.ReadUInt32


                ' Types below 7 hold a string whose byte length follows 12 skipped bytes; the text
                ' starts 40 bytes into the record. Type 0 and any other unlisted value below 7
                ' fall into the inner Else and are skipped.
                If metaData < 7 Then
                    pod.ReadBytes(12) 'not sure...
                    Dim numBytes As Integer = pod.ReadUInt32
                    pod.ReadBytes(8) 'not sure..

                    If metaData = 1 Then
                        MusicTrack(j).Name = readUnicodeChars(numBytes)
                    ElseIf metaData = 2 Then
                        MusicTrack(j).FileSource = readUnicodeChars(numBytes)
                    ElseIf metaData = 3 Then
                        MusicTrack(j).Album = readUnicodeChars(numBytes)
                    ElseIf metaData = 4 Then
                        MusicTrack(j).Artist = readUnicodeChars(numBytes)
                    ElseIf metaData = 5 Then
                        MusicTrack(j).Genre = readUnicodeChars(numBytes)
                    ElseIf metaData = 6 Then
                        MusicTrack(j).Filetype = readUnicodeChars(numBytes)
                        If MusicTrack(j).Filetype.Contains("Purchased") Then
                            MusicTrack(j).isPurchased = True
                        End If
                    Else
                        'just skip
                        readRecordBytes(numBytes)
                    End If
                Else
                    ' 16 bytes of this record are already read, so this skips the remaining
                    ' thisDataLen - 16. CLng does the subtraction in Long, so a length under 16
                    ' turns negative and checkedCount rejects it.
                    readRecordBytes(CLng(thisDataLen) - 16)
                End If
            Next

            ' Flags come from case-sensitive substring tests on Filetype. A type containing both
            ' "audio" and "video" counts only as music; with neither, isMusic and isVideo stay
            ' False.
            If MusicTrack(j).Filetype.Contains("Protected") Then
                MusicTrack(j).isProtected = True

            Else
                MusicTrack(j).isProtected = False

            End If
            If MusicTrack(j).Filetype.Contains("audio") Then
                MusicTrack(j).isMusic = True

            ElseIf MusicTrack(j).Filetype.Contains("video") Then
                MusicTrack(j).isVideo = True

            End If

        Next

        ' Assigned only after every record parses; an exception above leaves ipod1's earlier
        ' arrays untouched.
        GlobalVars.ipod1.trackIDref = iTunesTrackIDs
        GlobalVars.ipod1.musicLib = MusicTrack

    End Sub

    ''' <summary>
    ''' Reads totalPlayListCount playlist records, each a header, then numPlaylistItems descriptive
    ''' items, then numDataRecs2 track entries. The master list's name becomes ipod1.ipodName.
    ''' </summary>
    Private Sub ScanPlayLists()
        Dim loopCount As Integer = checkedCount(GlobalVars.ipod1.totalPlayListCount)

        Dim playLists(loopCount - 1) As PodPlaylist
        For j As Integer = 0 To loopCount - 1
            playLists(j) = New PodPlaylist()

            Dim thisChunk As String = New String(pod.ReadChars(4))
            Dim chunkLen As Integer = pod.ReadUInt32
            Dim chunkTotalLen As Integer = pod.ReadUInt32
            Dim numPlaylistItems As Integer = pod.ReadUInt32
            ' Checked because it sizes the trackIDs array.
            Dim numDataRecs2 As Integer = checkedCount(pod.ReadUInt32)
            If pod.ReadByte() = 1 Then
                playLists(j).isMasterList = True
            End If


            ' The flag byte ends 21 bytes in (4-byte ID, four UInt32, one byte), so this skips the
            ' remainder of the header.
            readRecordBytes(chunkLen - 21)
            playLists(j).NumberOfTracks = numDataRecs2
            ' Upper bound numDataRecs2 gives numDataRecs2 + 1 slots; the loop below fills only the
            ' first numDataRecs2.
            Dim playlistTrackIDs(numDataRecs2) As Integer
            playLists(j).trackIDs = playlistTrackIDs
            For k As Integer = 0 To numPlaylistItems - 1
                Dim thisChunk2 As String = New String(pod.ReadChars(4))
                Dim chunkLen2 As Integer = pod.ReadUInt32
                Dim chunkTotalLen2 As Integer = pod.ReadUInt32
                Dim chunkData As Integer = pod.ReadUInt32
                ' Type 1 carries the name: 16 header bytes plus 24 skipped bytes leave
                ' chunkTotalLen2 - 40 bytes of UTF-16 text. Other items skip everything past their
                ' 16 read bytes.
                If chunkData = 1 Then
                    pod.ReadBytes(24)  '24 bytes of info
                    playLists(j).Name = readUnicodeChars(chunkTotalLen2 - 40)
                Else
                    readRecordBytes(chunkTotalLen2 - 16)

                End If


            Next

            For k As Integer = 0 To numDataRecs2 - 1
                ' The 4-byte ID is read as a number and converted to text here, not read as
                ' characters; the value is unused.
                Dim thisChunk2 As String = pod.ReadUInt32
                Dim chunkLen2 As Integer = pod.ReadUInt32
                Dim chunkTotalLen2 As Integer = pod.ReadUInt32
                Dim chunkData As Integer = pod.ReadUInt32
                pod.ReadBytes(8)
                playLists(j).trackIDs(k) = pod.ReadUInt32
                ' Four UInt32, 8 skipped bytes and the track ID make 28 bytes read, so this skips
                ' the rest of the entry.
                readRecordBytes(chunkTotalLen2 - 28)

            Next
            ' With several master lists, the last one's name wins.
            If playLists(j).isMasterList = True Then
                GlobalVars.ipod1.ipodName = playLists(j).Name
            End If

        Next
        GlobalVars.ipod1.playlists = playLists

    End Sub

    ''' <summary>
    ''' Reads the iTunesDB from the app directory when iPodIsIPhone is set by an iPhone import, and
    ''' otherwise from ipod1.driveLetter. OnDBScanComplete is raised only after every dataset
    ''' parses.
    ''' </summary>
    Public Sub Scan()
        If GlobalVars.iPodIsIPhone = True Then
            iPodDBfile = New FileStream(GlobalVars.appDirectory & "\iTunesDB", System.IO.FileMode.Open)
        Else
            iPodDBfile = New FileStream(GlobalVars.ipod1.driveLetter & "\iPod_Control\iTunes\iTunesDB", System.IO.FileMode.Open)
        End If
        ' The UTF8 encoding affects only ReadChars, which is used for the 4-character IDs.
        pod = New BinaryReader(iPodDBfile, System.Text.Encoding.UTF8)
        thisMusicGroup = New ListViewGroup


        Dim MHBDsection As String = New String(pod.ReadChars(4)) 'Identifer
        Dim secLen As Integer = pod.ReadUInt32 'Length of header
        Dim SectionLen As Integer = pod.ReadUInt32
        pod.ReadBytes(8) 'Currently unknown
        Dim numDataSets As Integer = pod.ReadUInt32  'number of datasets present in this section
        ' 24 bytes are read (4-byte ID, three UInt32, 8 skipped bytes), so secLen - 24 reaches the
        ' first dataset.
        readRecordBytes(secLen - 24)  'now at start of next data record...


        For j As Integer = 0 To numDataSets - 1
            'at start of next section
            Dim thisSec As String = New String(pod.ReadChars(4))
            Dim secLength As Integer = pod.ReadUInt32
            Dim secFullLength As Integer = pod.ReadUInt32
            Dim metaNumber As Integer = pod.ReadUInt32

            ' Skips the rest of the dataset header after its 16 read bytes.
            readRecordBytes(secLength - 16)

            Select Case metaNumber

                Case 1
                    '''''SONGS''''''''
                    'now at mhtd section 1

                    Dim str1 As String = New String(pod.ReadChars(4))
                    Dim len1 As Integer = pod.ReadUInt32
                    GlobalVars.ipod1.totalSongCount = pod.ReadUInt32
                    ' 12 bytes of the list header are read; ScanMusicTracks must then consume the
                    ' rest of this dataset exactly.
                    readRecordBytes(len1 - 12)


                    '''''Load the music tracks......
                    ScanMusicTracks()

                Case 2
                    '''''''PLAYLISTS''''''''''
                    Dim str2 As String = New String(pod.ReadChars(4))
                    Dim len2 As Integer = pod.ReadUInt32
                    GlobalVars.ipod1.totalPlayListCount = pod.ReadUInt32
                    ' Same layout as the song list header; ScanPlayLists must end exactly at the
                    ' dataset's end.
                    readRecordBytes(len2 - 12)


                    ScanPlayLists()

                Case Else
                    ' secFullLength covers header plus body and the header is already consumed, so
                    ' the difference skips the body of a dataset this code doesn't parse.
                    readRecordBytes(CLng(secFullLength) - secLength)

            End Select

        Next
        iPodDBfile.Close()


        ' Set only after the file is closed and every dataset is read.
        GlobalVars.iPodisLoaded = True
        RaiseEvent OnDBScanComplete()


    End Sub


End Class


''' <summary>
''' Holds one track. ScanMusicTracks sets the ID, rating, sizes, durations, counts, year, bitrate,
''' dateAdded, the text fields and the isProtected, isPurchased, isMusic and isVideo flags; the scan
''' leaves the rest at their defaults.
''' </summary>
Public Class PodMusicTrack
    Public pid As Long
    Public MasterListIDNum As String
    Public Name As String = ""
    Public Artist As String = ""
    Public Composer As String = ""
    Public Album As String = ""
    Public Genre As String = ""
    Public Time As String = ""
    Public TrackNumberInAlbum As Integer = 0
    Public TotalTracksInAlbum As Integer = 0
    Public Year As UInt32 = 0
    Public FileSource As String = ""
    Public Filetype As String = ""
    Public bitrate As Integer = 0
    Public sampleRate As Integer = 0
    Public Size As Integer = 0
    Public byteSize As Integer = 0
    Public Stars As Byte = 0
    Public playCount As Integer = 0
    Public TrackIDNum As Integer = 0
    Public timeInMillis As Long = 0
    Public timeInSeconds As Long = 0
    Public itunesTrackID As Integer = 0
    Public dateAdded As Date

    Public isMusic As Boolean = False
    Public isAudioBook As Boolean = False
    Public isVideo As Boolean = False
    Public isProtected As Boolean = False
    Public isPurchased As Boolean = False
    Public isChecked As Boolean = False
    Public isTransfered As Boolean = False
    Public isAlreadyOnPC As Boolean = False
    Public PCLocation As String


    'xml vars
    Public genre_id As Long
    Public category_id As Long

    Public album_pid As Long
    Public artist_pid As Long
    Public composer_pid As Long
    Public location_kind As Integer

    'code vars
    Public iiTrack As iTunesLib.IITTrack

End Class

''' <summary>
''' Holds one playlist; ScanPlayLists sets Name, isMasterList, NumberOfTracks and trackIDs, and the
''' scan leaves the rest unset.
''' </summary>
Public Class PodPlaylist
    Public Name As String
    Public trackIDs() As Integer
    Public NumberOfTracks As Integer
    Public isMasterList As Boolean = False

    Public NumberOfTracksIniTunes As Integer
    Public totalSize As Integer
    Public totalTime As String
    Public totalTimeInSeconds As Integer
    Public trackPIDs() As Long
    Public containerPID As Long
    Public isHidden As Boolean
    Public tempTrackPID As New ArrayList
    Public tracks() As PodMusicTrack
End Class
