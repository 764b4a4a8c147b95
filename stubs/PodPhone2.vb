' Stand-in for PodPhone2, the USB access library for an iPhone or iPod touch (a device, not rebuilt
' here). The "device" is a folder that holds a device's file tree (iTunes_Control/...), named by the
' environment variable PODPHONE2_DEVICE_DIR. The folder is watched once a second: Connected is
' called when it appears and Disconnected when it goes. Device paths ("/iTunes_Control/...") are
' read from that folder.
Namespace PodPhone2

    Public Class ConnectEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub ConnectEventHandler(ByVal sender As Object, ByVal args As ConnectEventArgs)

    Public Class iPhone
        Private ReadOnly deviceFolder As String = Environment.GetEnvironmentVariable("PODPHONE2_DEVICE_DIR")
        Private ReadOnly onConnected As ConnectEventHandler
        Private ReadOnly onDisconnected As ConnectEventHandler
        Private isConnected As Boolean = False
        Private currentDirectory As String = "/"
        Private watcher As System.Threading.Timer

        ''' <summary>
        ''' The first look at the folder comes after three seconds, as a device plugged in at start
        ''' is reported once the program's window is up.
        ''' </summary>
        Public Sub New(ByVal connected As ConnectEventHandler, ByVal disconnected As ConnectEventHandler)
            onConnected = connected
            onDisconnected = disconnected
            watcher = New System.Threading.Timer(AddressOf checkDevice, Nothing, 3000, 1000)
        End Sub

        Private Sub checkDevice(ByVal state As Object)
            Dim present As Boolean = deviceFolder <> "" AndAlso Directory.Exists(deviceFolder)
            If present <> isConnected Then
                isConnected = present
                If present Then
                    onConnected(Me, New ConnectEventArgs())
                Else
                    onDisconnected(Me, New ConnectEventArgs())
                End If
            End If
        End Sub

        ''' <summary>
        ''' Turns a device path into the path of the file in the device folder.
        ''' </summary>
        Friend Function mapPath(ByVal devicePath As String) As String
            If Not devicePath.StartsWith("/") Then devicePath = currentDirectory.TrimEnd("/"c) & "/" & devicePath
            Return Path.Combine(deviceFolder, devicePath.TrimStart("/"c).Replace("/"c, Path.DirectorySeparatorChar))
        End Function

        Public Function Exists(ByVal devicePath As String) As Boolean
            If Not isConnected Then Return False
            Return File.Exists(mapPath(devicePath)) OrElse Directory.Exists(mapPath(devicePath))
        End Function

        Public Sub SetCurrentDirectory(ByVal devicePath As String)
            If devicePath = "" Then devicePath = "/"
            currentDirectory = devicePath
        End Sub

        ''' <summary>
        ''' The disk that holds the device folder: the mount point with the longest matching root.
        ''' </summary>
        Private Function deviceDisk() As DriveInfo
            Dim fullPath As String = Path.GetFullPath(deviceFolder)
            Dim best As DriveInfo = Nothing
            For Each disk As DriveInfo In DriveInfo.GetDrives()
                If fullPath.StartsWith(disk.RootDirectory.FullName) AndAlso (best Is Nothing OrElse disk.RootDirectory.FullName.Length > best.RootDirectory.FullName.Length) Then
                    best = disk
                End If
            Next
            Return best
        End Function

        Public Function getTotalDeviceCapacity() As Long
            Return deviceDisk().TotalSize
        End Function

        Public Function getFreeDeviceCapacity() As Long
            Return deviceDisk().AvailableFreeSpace
        End Function
    End Class

    Public Class iPhoneFile
        Private ReadOnly stream As FileStream

        Private Sub New(ByVal stream As FileStream)
            Me.stream = stream
        End Sub

        Public Shared Function OpenRead(ByVal phone As iPhone, ByVal devicePath As String) As iPhoneFile
            Return New iPhoneFile(File.OpenRead(phone.mapPath(devicePath)))
        End Function

        Public Function Read(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer) As Integer
            Return stream.Read(buffer, offset, count)
        End Function

        Public Function Seek(ByVal offset As Long, ByVal origin As SeekOrigin) As Long
            Return stream.Seek(offset, origin)
        End Function

        Public Sub Flush()
            stream.Flush()
        End Sub

        Public Sub Close()
            stream.Close()
        End Sub
    End Class

End Namespace
