' Holds the main window's state: fields for its controls, timers, dialogs and image lists, plus
' the flags, counters, parsers, track arrays and sort settings the form's logic shares. Fields
' with initializers, such as fullList and the Boolean flags, are set before the constructor body
' runs. The constructor then calls InitializeComponent, so the control fields stay Nothing until
' that call returns. Dispose frees the components container and always hands off to the base Form.
' Two events let the form signal a disconnect inside the class and a registration to outside
' listeners.
Imports iTunesLib
Imports System.Threading
Imports AxQTOControlLib
Imports System.Data.SQLite
Imports System.Web


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PodRip
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The control fields below are declared but not assigned here. They stay Nothing until the
    ''' constructor's InitializeComponent call, so any code that touches them must run after
    ''' construction.
    ''' </summary>
    Private ExtractSongsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private AddSongToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private PlaylistsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private treeDisplay As System.Windows.Forms.TreeView
    Private artistTabs As System.Windows.Forms.TabControl
    Private trackListTab As System.Windows.Forms.TabPage
    Private trackList As System.Windows.Forms.ListView
    Private trackListNameCol As System.Windows.Forms.ColumnHeader
    Private trackAlbumCol As System.Windows.Forms.ColumnHeader
    Private trackArtistCol As System.Windows.Forms.ColumnHeader
    Private btnShowPlaylists As System.Windows.Forms.Button
    Private btnAddSong As System.Windows.Forms.Button
    Private btnRemoveSong As System.Windows.Forms.Button
    Private lblSongStatus As System.Windows.Forms.Label
    Private trackTitleCount As System.Windows.Forms.ColumnHeader
    Private trackListPlayTime As System.Windows.Forms.ColumnHeader
    Private trackListSize As System.Windows.Forms.ColumnHeader
    Private trackListReleaseDate As System.Windows.Forms.ColumnHeader
    Private trackListAdded As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' This is a WinForms Timer, so its Tick handlers run on the UI thread and can touch the
    ''' controls directly. They don't need to marshal through Invoke.
    ''' </summary>
    Private trackListTimerToGetPlaylists As System.Windows.Forms.Timer
    Private lblTotalTrackListTime As System.Windows.Forms.Label
    Private trackListTrack As System.Windows.Forms.ColumnHeader
    Private trackListCategory As System.Windows.Forms.ColumnHeader
    Private trackListArtist As System.Windows.Forms.ColumnHeader
    Private SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private lazyLoadBreak As System.Windows.Forms.ToolStripMenuItem
    Private lazyLoad5 As System.Windows.Forms.ToolStripMenuItem
    Private ImportFromiTunesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private ExtractFromiPhoneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Private importFromiPhoneTab As System.Windows.Forms.TabPage
    Private importSearchFound As System.Windows.Forms.TabPage
    Private extractionCompletedSplitter As System.Windows.Forms.SplitContainer
    Private extractSplitter As System.Windows.Forms.SplitContainer
    Private lblExtractSongName As System.Windows.Forms.Label
    Private lblExtractSongAlbum As System.Windows.Forms.Label
    Private lblExtractDestFile As System.Windows.Forms.Label
    Private artistTabsImageList As System.Windows.Forms.ImageList
    Private extractImageList As System.Windows.Forms.ImageList
    Private colExt As System.Windows.Forms.ColumnHeader
    Private btnExportAllExceptPlaylist As System.Windows.Forms.Button
    Private lblSongInfo As System.Windows.Forms.Label
    Private lblSongTrack As System.Windows.Forms.Label
    Private lblSongAlbumArtist As System.Windows.Forms.Label
    Private lblSongTrackTime As System.Windows.Forms.Label
    Private lblSongAlbum As System.Windows.Forms.Label
    Private lblSongArtist As System.Windows.Forms.Label
    Private lblSongGenre As System.Windows.Forms.Label
    Private PictureBox2 As System.Windows.Forms.PictureBox
    Private lblSongDisk As System.Windows.Forms.Label
    Private lblSongReleased As System.Windows.Forms.Label
    Private lblSongComposers As System.Windows.Forms.Label
    Private lblSongKind As System.Windows.Forms.Label
    Private lblSongPlays As System.Windows.Forms.Label
    Private PictureBox3 As System.Windows.Forms.PictureBox
    Private PrefsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private loadPlaylistsBtn0 As System.Windows.Forms.ToolStripMenuItem
    Private loadplaylistsbtn1 As System.Windows.Forms.ToolStripMenuItem
    Private loadplaylistsShutdown As System.Windows.Forms.ToolStripMenuItem
    Private panelAddSongLevel As System.Windows.Forms.SplitContainer
    Private lblAddSongLevelText As System.Windows.Forms.Label
    Private ListView1 As System.Windows.Forms.ListView
    Private lblCreateNewPlaylist As System.Windows.Forms.Label
    Private textNewPlaylistName As System.Windows.Forms.TextBox
    Private createNewPlaylistBtn As System.Windows.Forms.ToolStripMenuItem
    Private CheckBoxUnCheckAll As System.Windows.Forms.CheckBox
    Private lblPlaytimeChecked As System.Windows.Forms.Label
    Private CheckBoxKeepUniquePlaylists As System.Windows.Forms.CheckBox
    Private CheckBoxRemoveAllFromPlaylist As System.Windows.Forms.CheckBox
    Private CheckBoxShuffle As System.Windows.Forms.CheckBox
    Private CheckBox2 As System.Windows.Forms.CheckBox
    Private CheckBox3 As System.Windows.Forms.CheckBox
    Private importSearchPlaytime As System.Windows.Forms.ColumnHeader
    Private importSearchSize As System.Windows.Forms.ColumnHeader
    Private importSearchArtist As System.Windows.Forms.ColumnHeader
    Private importSearchAlbum As System.Windows.Forms.ColumnHeader
    Private importSearchImageList As System.Windows.Forms.ImageList
    Private lblSizeChecked As System.Windows.Forms.Label
    Private lblSongFileNumber As System.Windows.Forms.Label
    Private lblSongFileNumberValue As System.Windows.Forms.Label
    Private lblSongPath As System.Windows.Forms.Label
    Private lblSongPathValue As System.Windows.Forms.Label
    Private lblSongExt As System.Windows.Forms.Label
    Private lblSongExtValue As System.Windows.Forms.Label
    Private lblFolderNumber As System.Windows.Forms.Label
    Private imgAlbumArt As System.Windows.Forms.PictureBox
    Private lblFolderNumberValue As System.Windows.Forms.Label
    Private cbLyricBPM As System.Windows.Forms.CheckBox
    Private CheckBox1 As System.Windows.Forms.CheckBox
    Private TabPage1 As System.Windows.Forms.TabPage
    Private lblParentFolder As System.Windows.Forms.Label
    Private importSearchSongName As System.Windows.Forms.ColumnHeader
    Private importSearchSourceName As System.Windows.Forms.ColumnHeader
    Private importSearchType As System.Windows.Forms.ColumnHeader
    Private importSearchOrderProperty As System.Windows.Forms.ColumnHeader
    Private SearchSource As System.Windows.Forms.ColumnHeader
    Private importSearchImageImportList As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Like the other Forms timers, these raise Tick on the UI thread only while enabled.
    ''' </summary>
    Private checkIsPodLoadedTimer As System.Windows.Forms.Timer
    Private checkIsPodImportedTimer As System.Windows.Forms.Timer
    Private PanelNowLoadingLists As System.Windows.Forms.TabPage
    Private lblNowLoading As System.Windows.Forms.Label
    Private btnNowLoadingGO As System.Windows.Forms.Button
    Private lblNowLoadingStatus As System.Windows.Forms.Label
    Private txtNowLoadingStatus As System.Windows.Forms.TextBox
    Private txtSearchText As System.Windows.Forms.TextBox
    Private ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Private lblMusicSearchLoading As System.Windows.Forms.Label
    Private lblCheckboxStatus As System.Windows.Forms.Label
    Private ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Private panelNowLoadingSuggestions As System.Windows.Forms.Panel
    Private SplitContainer1000 As System.Windows.Forms.SplitContainer
    Private importFromFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These are ActiveX wrapper controls from the imported AxQTOControlLib interop library. They
    ''' must be hosted on a form and sited before their underlying control is available.
    ''' </summary>
    Private AxQTControl1 As AxQTOControlLib.AxQTControl
    Private AxQTControl2 As AxQTOControlLib.AxQTControl
    Private FindSongsToDeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private FindToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private IncludeCommentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Private ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private NewFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Private OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private Panel3 As System.Windows.Forms.Panel
    Private Panel4 As System.Windows.Forms.Panel
    Private ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Private FolderBrowserDialog2 As System.Windows.Forms.FolderBrowserDialog
    Private ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' This field has no initializer, so it reads 0.0 until something assigns it.
    ''' </summary>
    Public VERSION As Double
    Private scanner As DBScanner
    Public showLists As ShowPlaylists
    Private podSearcher As PodSearch
    ''' <summary>
    ''' This field is Nothing until a thread is created and assigned. Code that joins or checks it
    ''' must guard against Nothing first.
    ''' </summary>
    Private workerThread As System.Threading.Thread
    Private phoneImporter As iPhoneImporter
    Public isRegistered As Boolean = False
    ''' <summary>
    ''' This field has no initializer, so it holds Date's default value until assigned. Compare it
    ''' against that default before treating it as a real date.
    ''' </summary>
    Public firstDayRun As Date
    Private podLoaded As Boolean = False
    Private podImported As Boolean = False
    ''' <summary>
    ''' dbParser and secondDbParser start as Nothing, and dbParserReady starts False. Treat the
    ''' parser as unusable while the flag is False.
    ''' </summary>
    Private dbParser As sqliteDBParser
    Private dbParserReady As Boolean = False
    Private secondDbParser As sqliteDBParser
    Private trackCount As Integer = 0
    ''' <summary>
    ''' This array starts as Nothing, not as an empty array. Reading Length or looping over it
    ''' before it is assigned throws NullReferenceException.
    ''' </summary>
    Private podTracks As PodMusicTrack()
    ''' <summary>
    ''' The field initializer builds this ListView, so it already exists before InitializeComponent
    ''' runs. It is never Nothing unless reassigned. It sits apart from the designer-created
    ''' controls.
    ''' </summary>
    Public fullList As System.Windows.Forms.ListView = New System.Windows.Forms.ListView()
    ''' <summary>
    ''' This is the only Boolean flag here that starts True. Every other flag starts False.
    ''' </summary>
    Public doNotAddDuplicatesToPlaylist As Boolean = True
    Private newerVersionForm As NewerVersionAvailableOnline
    Private isBusy As Boolean = False
    Private isRefreshing As Boolean = False
    ''' <summary>
    ''' This array starts as Nothing, so code that reads it must check for Nothing first.
    ''' </summary>
    Private pendingArgs As Object()
    ''' <summary>
    ''' sortColumnIndex starts at column 0. lastSortColumn starts as Nothing, and currentSortOrder
    ''' starts at the enum's zero value, SortOrder.None. Together they mean no sort has been applied
    ''' yet.
    ''' </summary>
    Private sortColumnIndex As Integer = 0
    Private lastSortColumn As System.Windows.Forms.ColumnHeader
    Private currentSortOrder As System.Windows.Forms.SortOrder
    ''' <summary>
    ''' These are Long rather than Integer, so running totals can pass 2,147,483,647 without
    ''' overflowing. For example, adding 1 to Integer.MaxValue would throw in checked arithmetic,
    ''' but here it yields 2,147,483,648.
    ''' </summary>
    Public totalCheckedPlayTime As Long
    Public totalCheckedSize As Long
    ''' <summary>
    ''' This field starts False, so check-change events are handled normally until code sets it.
    ''' </summary>
    Private suppressCheckEvents As Boolean = False
    Private listsLoaded As Boolean = False
    ''' <summary>
    ''' This counter has no initializer and starts at 0.
    ''' </summary>
    Private loadAttempts As Integer
    Private shuttingDown As Boolean = False
    ''' <summary>
    ''' Set once an iPhone's connect has been handled, so repeated connect notices are skipped until
    ''' removePod2 clears it.
    ''' </summary>
    Private isIPhoneIsConnected As Boolean = False
    Private isWaitingToReturnToPodDashboard As Boolean = False
    ''' <summary>
    ''' The tracks the preview buttons step through, in ListView2's order when play was pressed.
    ''' </summary>
    Private currentTrackList As PodMusicTrack()
    ''' <summary>
    ''' This is a zero-based position in currentTrackList. While that array is Nothing, the starting
    ''' 0 points at no track, so the array must be checked before indexing.
    ''' </summary>
    Private currentTrackListIndex As Integer = 0
    ''' <summary>
    ''' Set by removePod2 so later disconnect notices are ignored; readDBscanner clears it for the
    ''' next device.
    ''' </summary>
    Private dontProcFunc As Boolean = False
    Private fullListOnPC As Boolean = False
    ''' <summary>
    ''' Set once the Video Preview list has been filled for the connected device.
    ''' </summary>
    Private isShowingVideo As Boolean = False
    ''' <summary>
    ''' search_CheckCounter and clickCount both start at 0 and count upward from there.
    ''' </summary>
    Private search_CheckCounter As Integer = 0
    ''' <summary>
    ''' While set, changing the Show: check boxes does not filter the list again.
    ''' </summary>
    Private showAllItems_MusicAndVideos As Boolean = False
    ''' <summary>
    ''' While set, checkBox_checkAll changes without checking or unchecking the rows; the menus
    ''' that check all rows set it.
    ''' </summary>
    Private userSelectedAll As Boolean = False
    Private clickCount As Integer = 0

    ''' <summary>
    ''' This event is Private, so only code inside PodRip can handle it with AddHandler. Only this
    ''' class can raise it.
    ''' </summary>
    Private Event iPodDisconnected As iPodDisconnectedHandler
    ''' <summary>
    ''' This event is Public, so other objects can subscribe. Only code in PodRip can raise it with
    ''' RaiseEvent.
    ''' </summary>
    Public Event RegisterPodToPC As RegisterPodToPCEventHandler

    ''' <summary>
    ''' Field initializers run after the base Form constructor and before this body.
    ''' InitializeComponent then creates the controls. Code placed above that call would see every
    ''' control field as Nothing.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if components.Dispose throws. Without
        ' it, the form's own handle and resources would be left undisposed.
        Try
            ' disposing is False when this is reached from a finalizer, and then other managed
            ' objects must not be touched. components is Nothing when the form holds no designer
            ' components, so both conditions are needed.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
