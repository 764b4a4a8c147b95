' Watches for an iPhone through PodPhone2 connect and disconnect callbacks and copies its music
' database files into GlobalVars.appDirectory. The connect handler raises iPhoneIsNowConnected
' once per connection. AfterIPhoneIsConnected then imports the Library.itdb set when present,
' otherwise the iTunesDB file; both paths set GlobalVars.iPodIsIPhone, so DBScanner.Scan reads the
' local iTunesDB instead of a drive. The shared isJailbroken flag, left by whichever import ran
' last, makes later copyFromPhone and copyFromPhoneWithOffset calls prefix rootFromJailbreak to
' their source paths.
Imports System.IO
Imports PodPhone2

Public Class iPhoneImporter
    Private StartedHere As Boolean = False
    Private Const libraryItdbPath As String = "/iTunes_Control/iTunes/iTunes Library.itlp/Library.itdb"
    Private Const itlpFolderPath As String = "/iTunes_Control/iTunes/iTunes Library.itlp/"
    Public Shared rootFromJailbreak As String = "/var/mobile/Media"
    Private Const filePath_forJailbreak As String = "/var/mobile/Media"
    Private Shared isJailbroken As Boolean = False
    Public iTunesDBisLoaded As Boolean = False

    Public Event iPhoneIsNowConnected()
    Sub Initialize()
        'initialize IPhoneDetect object once in GlobalVars module as GlobalVars.thisiPhone

        GlobalVars.thisiPhone = New PodPhone2.iPhone(AddressOf thisiPhone_Connected, AddressOf thisiPhone_Disconnected)


    End Sub

    'event handler for event connected
    Private Sub thisiPhone_Connected(ByVal sender As Object, ByVal e As ConnectEventArgs)
        ' Repeated connect callbacks raise the event only once until the disconnect handler clears
        ' this guard.
        If Not StartedHere Then
            StartedHere = True

            RaiseEvent iPhoneIsNowConnected()
        End If

    End Sub

    Public Sub AfterIPhoneIsConnected()
        PodRip.Timer1.Stop()
        ' Or evaluates both Exists calls; finding Library.itdb at either location selects the itdb
        ' import.
        If GlobalVars.thisiPhone.Exists(libraryItdbPath) Or GlobalVars.thisiPhone.Exists(filePath_forJailbreak & libraryItdbPath) Then
            GlobalVars.isIphone3type = True
            importItdbFiles()  'run on connect
        Else  'is Iphone 2 type
            importITunesDB()
        End If

    End Sub


    Private Sub ImportITunesDBIphoneInfo()

        GlobalVars.ipod1.driveCapacity = 80000
    End Sub

    'event handler for event disconnected
    Private Sub thisiPhone_Disconnected(ByVal sender As Object, ByVal e As ConnectEventArgs)
        ' Clearing the guard lets the next connection raise iPhoneIsNowConnected again.
        StartedHere = False
        iTunesDBisLoaded = False
        RaiseEvent iPhoneIsDisconnected()
    End Sub

    Public Event iPhoneIsDisconnected()
    Private Sub importITunesDB()
        If File.Exists(GlobalVars.appDirectory & "iTunesDB") Then
            File.Delete(GlobalVars.appDirectory & "iTunesDB")
        End If
        ' The paths below are whole device paths, so the flag from an earlier phone must not apply.
        isJailbroken = False
        ' Tries the plain location first and the jailbreak root only when that is absent. If
        ' neither exists nothing is copied, but iPodIsIPhone and iTunesDBisLoaded are still set.
        If GlobalVars.thisiPhone.Exists("/iTunes_Control/iTunes/iTunesDB") Then
            System.IO.Directory.CreateDirectory(GlobalVars.appDirectory)
            copyFromPhone("/iTunes_Control/iTunes/iTunesDB", GlobalVars.appDirectory & "\iTunesDB")
            isJailbroken = False
        ElseIf GlobalVars.thisiPhone.Exists(rootFromJailbreak & "/iTunes_Control/iTunes/iTunesDB") Then
            System.IO.Directory.CreateDirectory(GlobalVars.appDirectory)
            copyFromPhone(rootFromJailbreak & "/iTunes_Control/iTunes/iTunesDB", GlobalVars.appDirectory & "\iTunesDB")
            ' Set after copying, so later copyFromPhone calls with short paths get the root
            ' prefix.
            isJailbroken = True
        End If
        GlobalVars.iPodIsIPhone = True
        iTunesDBisLoaded = True
    End Sub

    Private Sub importItdbFiles()

        If File.Exists(GlobalVars.appDirectory & "Library.itdb") Then
            File.Delete(GlobalVars.appDirectory & "\Library.itdb")
        End If
        If File.Exists(GlobalVars.appDirectory & "Locations.itdb") Then
            File.Delete(GlobalVars.appDirectory & "\Locations.itdb")
        End If
        If File.Exists(GlobalVars.appDirectory & "Dynamic.itdb") Then
            File.Delete(GlobalVars.appDirectory & "\Dynamic.itdb")
        End If
        ' The paths below are whole device paths, so the flag from an earlier phone must not apply.
        isJailbroken = False
        ' Where Library.itdb is found decides where all three files are copied from. The other two
        ' have no existence check of their own, and copyFromPhone returns False for a missing one.
        If GlobalVars.thisiPhone.Exists(libraryItdbPath) Then
            System.IO.Directory.CreateDirectory(GlobalVars.appDirectory)
            copyFromPhone(libraryItdbPath, GlobalVars.appDirectory & "\Library.itdb")
            copyFromPhone(itlpFolderPath & "Locations.itdb", GlobalVars.appDirectory & "\Locations.itdb")
            copyFromPhone(itlpFolderPath & "Dynamic.itdb", GlobalVars.appDirectory & "\Dynamic.itdb")
            isJailbroken = False
        ElseIf GlobalVars.thisiPhone.Exists(filePath_forJailbreak & libraryItdbPath) Then
            System.IO.Directory.CreateDirectory(GlobalVars.appDirectory)
            copyFromPhone(filePath_forJailbreak & libraryItdbPath, GlobalVars.appDirectory & "\Library.itdb")
            copyFromPhone(filePath_forJailbreak & itlpFolderPath & "Locations.itdb", GlobalVars.appDirectory & "\Locations.itdb")
            copyFromPhone(filePath_forJailbreak & itlpFolderPath & "Dynamic.itdb", GlobalVars.appDirectory & "\Dynamic.itdb")
            isJailbroken = True
        End If
        GlobalVars.iPodIsIPhone = True
        iTunesDBisLoaded = True
    End Sub

    ''' <summary>
    ''' Copies a device file to disk block by block. It returns False when the old destination can't
    ''' be deleted, when the transfer is cancelled (leaving a partial file), or when the source
    ''' doesn't exist.
    ''' </summary>
    Public Shared Function copyFromPhone(ByVal sourceOnPhone As String, ByVal destinationOnComputer As String) As Boolean
        If isJailbroken = True Then
            ' ":" separators become "/" and the path goes under the root; for example "a:b"
            ' becomes "/var/mobile/Media/a/b".
            sourceOnPhone = rootFromJailbreak & "/" & sourceOnPhone.Replace(":", "/")

        End If

        ' Upper bound 262144 gives a 262145-byte buffer.
        Dim buffer(262144) As Byte
        Dim len As Integer
        Dim success As Boolean = False

        If File.Exists(destinationOnComputer) Then


            Try
                File.Delete(destinationOnComputer)
            Catch
                Return False
            End Try
        End If
        If GlobalVars.thisiPhone.Exists(sourceOnPhone) Then
            Dim iPhoneFile As iPhoneFile = PodPhone2.iPhoneFile.OpenRead(GlobalVars.thisiPhone, sourceOnPhone)
            Dim fileStream As FileStream = File.OpenWrite(destinationOnComputer)
            len = iPhoneFile.Read(buffer, 0, buffer.Length)  'read block from device
            ' Read returns 0 at end of file, which ends the loop; cancellation is checked once per
            ' block before it is written.
            Do While len > 0
                If DLG_TransferStatus.transferIsCancelled = True Then
                    iPhoneFile.Close()
                    fileStream.Close()
                    Return False
                End If
                fileStream.Write(buffer, 0, len)  'write block to disk
                len = iPhoneFile.Read(buffer, 0, buffer.Length)  'read block from device
            Loop

            iPhoneFile.Close()
            fileStream.Close()
            success = True

        End If


        Return success
    End Function

    ''' <summary>
    ''' Returns thisLength bytes starting at thisOffset, or an all-zero buffer when the source
    ''' doesn't exist. The root is joined with no separator added, so the path's own leading ":" or
    ''' "/" supplies it.
    ''' </summary>
    Public Shared Function copyFromPhoneWithOffset(ByVal sourceOnPhone As String, ByVal thisOffset As Integer, ByVal thisLength As Integer) As Byte()
        If isJailbroken = True Then
            sourceOnPhone = rootFromJailbreak & sourceOnPhone.Replace(":", "/")

        End If

        Dim buffer(thisLength - 1) As Byte

        If GlobalVars.thisiPhone.Exists(sourceOnPhone) Then
            GlobalVars.thisiPhone.SetCurrentDirectory("")
            Dim iPhoneFile As iPhoneFile = PodPhone2.iPhoneFile.OpenRead(GlobalVars.thisiPhone, sourceOnPhone)

            iPhoneFile.Seek(thisOffset, SeekOrigin.Begin)
            iPhoneFile.Read(buffer, 0, thisLength)  'read block from device
            iPhoneFile.Flush()
            iPhoneFile.Close()

        End If


        Return buffer
    End Function
End Class
