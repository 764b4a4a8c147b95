Partial Class PodRip
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PodRip))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer
        Me.btn_PlayPause = New System.Windows.Forms.Button
        Me.btn_NextTrack = New System.Windows.Forms.Button
        Me.btn_PreviousTrack = New System.Windows.Forms.Button
        Me.panel_SearchTextBar = New System.Windows.Forms.Panel
        Me.tbox_Search = New System.Windows.Forms.TextBox
        Me.lbl_search = New System.Windows.Forms.Label
        Me.PreviewPanel = New System.Windows.Forms.Panel
        Me.lbl_CurrentSong = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.qtPlugin = New AxQTOControlLib.AxQTControl
        Me.lbl_CurrentArtist = New System.Windows.Forms.Label
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.playlistIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tab_Summary = New System.Windows.Forms.TabPage
        Me.SplitContainer5 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer7 = New System.Windows.Forms.SplitContainer
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lbl_podAndTunesVideos = New System.Windows.Forms.Label
        Me.songListIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.lbl_podAndTunesMusic = New System.Windows.Forms.Label
        Me.lbl_podOnlyVideo = New System.Windows.Forms.Label
        Me.lbl_podOnlyMusic = New System.Windows.Forms.Label
        Me.lbl_iPod_Playlists = New System.Windows.Forms.Label
        Me.lbl_Playlists = New System.Windows.Forms.Label
        Me.lbl_iPodAndiTunes = New System.Windows.Forms.Label
        Me.lbl_iPod_Only = New System.Windows.Forms.Label
        Me.lbl_totalTrackCount = New System.Windows.Forms.Label
        Me.lbl_ipodCapacity = New System.Windows.Forms.Label
        Me.lbl_iPodName = New System.Windows.Forms.Label
        Me.lbl_VideoFiles = New System.Windows.Forms.Label
        Me.lbl_Music = New System.Windows.Forms.Label
        Me.lbl_TrackCount = New System.Windows.Forms.Label
        Me.lbl_Capacity = New System.Windows.Forms.Label
        Me.lbl_Name = New System.Windows.Forms.Label
        Me.btn_AutoTransfer = New System.Windows.Forms.Button
        Me.pic_ipodRedCapBar = New System.Windows.Forms.PictureBox
        Me.lbl_diskCapacityBars = New System.Windows.Forms.Label
        Me.lbl_HardDiskCapUsedNum = New System.Windows.Forms.Label
        Me.pic_iPodCapBar = New System.Windows.Forms.PictureBox
        Me.lbl_iPodCapUsedNum = New System.Windows.Forms.Label
        Me.lbl_iPodCapBar = New System.Windows.Forms.Label
        Me.lbl_Used = New System.Windows.Forms.Label
        Me.lbl_HardDiskCap = New System.Windows.Forms.Label
        Me.lbl_Free = New System.Windows.Forms.Label
        Me.pic_HardDiskCapBar = New System.Windows.Forms.PictureBox
        Me.lbl_HardDiskCapFree = New System.Windows.Forms.Label
        Me.lbl_iPodCapFreeNum = New System.Windows.Forms.Label
        Me.tab_Songs = New System.Windows.Forms.TabPage
        Me.SplitContainer8 = New System.Windows.Forms.SplitContainer
        Me.checkBox_Transfered = New System.Windows.Forms.CheckBox
        Me.checkBox_Video = New System.Windows.Forms.CheckBox
        Me.checkBox_Protected = New System.Windows.Forms.CheckBox
        Me.checkBox_Music = New System.Windows.Forms.CheckBox
        Me.checkBox_inItunes = New System.Windows.Forms.CheckBox
        Me.checkBox_Unprotected = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbl_PlaylistName = New System.Windows.Forms.Label
        Me.SplitContainer9 = New System.Windows.Forms.SplitContainer
        Me.ListView2 = New System.Windows.Forms.ListView
        Me.col_ItemNum = New System.Windows.Forms.ColumnHeader
        Me.columnName = New System.Windows.Forms.ColumnHeader
        Me.columnArtist = New System.Windows.Forms.ColumnHeader
        Me.columnTime = New System.Windows.Forms.ColumnHeader
        Me.col_Genre = New System.Windows.Forms.ColumnHeader
        Me.col_FileType = New System.Windows.Forms.ColumnHeader
        Me.col_Stars = New System.Windows.Forms.ColumnHeader
        Me.col_Size = New System.Windows.Forms.ColumnHeader
        Me.col_PlayCount = New System.Windows.Forms.ColumnHeader
        Me.col_hiddenNum = New System.Windows.Forms.ColumnHeader
        Me.col_hiddenTime = New System.Windows.Forms.ColumnHeader
        Me.col_hiddenSize = New System.Windows.Forms.ColumnHeader
        Me.col_hiddenPlaycount = New System.Windows.Forms.ColumnHeader
        Me.columnAlbum = New System.Windows.Forms.ColumnHeader
        Me.ListView2RightClickMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.checkSelected = New System.Windows.Forms.ToolStripMenuItem
        Me.unCheckSelected = New System.Windows.Forms.ToolStripMenuItem
        Me.checkBox_checkAll = New System.Windows.Forms.CheckBox
        Me.lbl_tracksTimeSize = New System.Windows.Forms.Label
        Me.tab_Playlists = New System.Windows.Forms.TabPage
        Me.checkBox_AllPlaylists = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.list_iPodPlaylists = New System.Windows.Forms.ListView
        Me.col_PlaylistName = New System.Windows.Forms.ColumnHeader
        Me.col_TracksOnPC = New System.Windows.Forms.ColumnHeader
        Me.col_PlaylistTime = New System.Windows.Forms.ColumnHeader
        Me.col_PlaylistSize = New System.Windows.Forms.ColumnHeader
        Me.tab_VideoPreview = New System.Windows.Forms.TabPage
        Me.SplitContainer10 = New System.Windows.Forms.SplitContainer
        Me.panel_qtVideoPanel = New System.Windows.Forms.Panel
        Me.QTPlugin3 = New AxQTOControlLib.AxQTControl
        Me.listView_VideoPreview = New System.Windows.Forms.ListView
        Me.col_VideoNum = New System.Windows.Forms.ColumnHeader
        Me.col_VideoName = New System.Windows.Forms.ColumnHeader
        Me.col_VideoArtist = New System.Windows.Forms.ColumnHeader
        Me.col_VideoTime = New System.Windows.Forms.ColumnHeader
        Me.col_VideoSize = New System.Windows.Forms.ColumnHeader
        Me.lbl_availableVideos = New System.Windows.Forms.Label
        Me.tab_About = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.lbl_regKeyError = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.tabIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.btn_Transfer = New System.Windows.Forms.Button
        Me.lbl_CheckedTracksInfo = New System.Windows.Forms.Label
        Me.lbl_TracksChecked = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.imagelist_loadingImages = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TransferAllNewSongsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UncheckAllShownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TranslateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowEventLoggerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WelcomeScreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QuickReferenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.RegisterPodToPCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GetRegistrationCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnterRegistrationCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransferCheckedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IPodControlsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindAndScanIPodToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReadITunesDBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowPlaylistsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowSongsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ITunesControlsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.col_Name = New System.Windows.Forms.ColumnHeader
        Me.col_Artist = New System.Windows.Forms.ColumnHeader
        Me.col_Time = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.timer_SearchText = New System.Windows.Forms.Timer(Me.components)
        Me.timer_LoadingIcon = New System.Windows.Forms.Timer(Me.components)
        Me.timer_iPodConnectCheck = New System.Windows.Forms.Timer(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.ofd_FindiTunesLibXML = New System.Windows.Forms.OpenFileDialog
        Me.fbd_selectMyMusicFolder = New System.Windows.Forms.FolderBrowserDialog
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.panel_SearchTextBar.SuspendLayout()
        Me.PreviewPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.qtPlugin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tab_Summary.SuspendLayout()
        Me.SplitContainer5.Panel1.SuspendLayout()
        Me.SplitContainer5.Panel2.SuspendLayout()
        Me.SplitContainer5.SuspendLayout()
        Me.SplitContainer7.Panel1.SuspendLayout()
        Me.SplitContainer7.Panel2.SuspendLayout()
        Me.SplitContainer7.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_ipodRedCapBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_iPodCapBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_HardDiskCapBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_Songs.SuspendLayout()
        Me.SplitContainer8.Panel1.SuspendLayout()
        Me.SplitContainer8.Panel2.SuspendLayout()
        Me.SplitContainer8.SuspendLayout()
        Me.SplitContainer9.Panel1.SuspendLayout()
        Me.SplitContainer9.Panel2.SuspendLayout()
        Me.SplitContainer9.SuspendLayout()
        Me.ListView2RightClickMenu.SuspendLayout()
        Me.tab_Playlists.SuspendLayout()
        Me.tab_VideoPreview.SuspendLayout()
        Me.SplitContainer10.Panel1.SuspendLayout()
        Me.SplitContainer10.Panel2.SuspendLayout()
        Me.SplitContainer10.SuspendLayout()
        Me.panel_qtVideoPanel.SuspendLayout()
        CType(Me.QTPlugin3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_About.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel2.BackgroundImage = My.Resources.Resources.GrayBar1
        Me.SplitContainer1.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SplitContainer1.Panel2.Controls.Add(Me.btn_Transfer)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbl_CheckedTracksInfo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbl_TracksChecked)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TextBox5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel2MinSize = 55
        Me.SplitContainer1.Size = New System.Drawing.Size(792, 542)
        Me.SplitContainer1.SplitterDistance = 485
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 0
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitContainer4)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer2.Size = New System.Drawing.Size(792, 485)
        Me.SplitContainer2.SplitterDistance = 58
        Me.SplitContainer2.TabIndex = 0
        '
        'SplitContainer4
        '
        Me.SplitContainer4.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4.Name = "SplitContainer4"
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.btn_PlayPause)
        Me.SplitContainer4.Panel1.Controls.Add(Me.btn_NextTrack)
        Me.SplitContainer4.Panel1.Controls.Add(Me.btn_PreviousTrack)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer4.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SplitContainer4.Panel2.Controls.Add(Me.panel_SearchTextBar)
        Me.SplitContainer4.Panel2.Controls.Add(Me.PreviewPanel)
        Me.SplitContainer4.Size = New System.Drawing.Size(792, 58)
        Me.SplitContainer4.SplitterDistance = 227
        Me.SplitContainer4.TabIndex = 1
        '
        'btn_PlayPause
        '
        Me.btn_PlayPause.BackColor = System.Drawing.Color.Transparent
        Me.btn_PlayPause.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_PlayPause.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btn_PlayPause.FlatAppearance.BorderSize = 0
        Me.btn_PlayPause.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.btn_PlayPause.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Control
        Me.btn_PlayPause.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_PlayPause.Image = My.Resources.Resources.Preview1
        Me.btn_PlayPause.Location = New System.Drawing.Point(86, 5)
        Me.btn_PlayPause.Name = "btn_PlayPause"
        Me.btn_PlayPause.Size = New System.Drawing.Size(41, 51)
        Me.btn_PlayPause.TabIndex = 3
        Me.btn_PlayPause.UseVisualStyleBackColor = False
        '
        'btn_NextTrack
        '
        Me.btn_NextTrack.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btn_NextTrack.FlatAppearance.BorderSize = 0
        Me.btn_NextTrack.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.btn_NextTrack.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Control
        Me.btn_NextTrack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_NextTrack.Image = My.Resources.Resources.FastForward1
        Me.btn_NextTrack.Location = New System.Drawing.Point(133, 5)
        Me.btn_NextTrack.Name = "btn_NextTrack"
        Me.btn_NextTrack.Size = New System.Drawing.Size(31, 41)
        Me.btn_NextTrack.TabIndex = 1
        Me.btn_NextTrack.UseVisualStyleBackColor = True
        '
        'btn_PreviousTrack
        '
        Me.btn_PreviousTrack.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btn_PreviousTrack.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.btn_PreviousTrack.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Control
        Me.btn_PreviousTrack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_PreviousTrack.Image = My.Resources.Resources.rewind1
        Me.btn_PreviousTrack.Location = New System.Drawing.Point(44, 5)
        Me.btn_PreviousTrack.Name = "btn_PreviousTrack"
        Me.btn_PreviousTrack.Size = New System.Drawing.Size(36, 41)
        Me.btn_PreviousTrack.TabIndex = 2
        Me.btn_PreviousTrack.UseVisualStyleBackColor = True
        '
        'panel_SearchTextBar
        '
        Me.panel_SearchTextBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel_SearchTextBar.BackgroundImage = My.Resources.Resources.searchTextBar4
        Me.panel_SearchTextBar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panel_SearchTextBar.Controls.Add(Me.tbox_Search)
        Me.panel_SearchTextBar.Controls.Add(Me.lbl_search)
        Me.panel_SearchTextBar.Location = New System.Drawing.Point(351, 14)
        Me.panel_SearchTextBar.Name = "panel_SearchTextBar"
        Me.panel_SearchTextBar.Size = New System.Drawing.Size(206, 39)
        Me.panel_SearchTextBar.TabIndex = 5
        '
        'tbox_Search
        '
        Me.tbox_Search.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbox_Search.Location = New System.Drawing.Point(33, 6)
        Me.tbox_Search.Name = "tbox_Search"
        Me.tbox_Search.Size = New System.Drawing.Size(155, 13)
        Me.tbox_Search.TabIndex = 3
        '
        'lbl_search
        '
        Me.lbl_search.AutoSize = True
        Me.lbl_search.BackColor = System.Drawing.Color.Transparent
        Me.lbl_search.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_search.Location = New System.Drawing.Point(83, 21)
        Me.lbl_search.Name = "lbl_search"
        Me.lbl_search.Size = New System.Drawing.Size(34, 12)
        Me.lbl_search.TabIndex = 4
        Me.lbl_search.Text = "Search"
        '
        'PreviewPanel
        '
        Me.PreviewPanel.BackColor = System.Drawing.Color.Transparent
        Me.PreviewPanel.BackgroundImage = My.Resources.Resources.previewBox2
        Me.PreviewPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PreviewPanel.Controls.Add(Me.lbl_CurrentSong)
        Me.PreviewPanel.Controls.Add(Me.Panel1)
        Me.PreviewPanel.Controls.Add(Me.lbl_CurrentArtist)
        Me.PreviewPanel.Location = New System.Drawing.Point(10, 3)
        Me.PreviewPanel.Name = "PreviewPanel"
        Me.PreviewPanel.Size = New System.Drawing.Size(301, 50)
        Me.PreviewPanel.TabIndex = 1
        '
        'lbl_CurrentSong
        '
        Me.lbl_CurrentSong.Location = New System.Drawing.Point(6, 4)
        Me.lbl_CurrentSong.Name = "lbl_CurrentSong"
        Me.lbl_CurrentSong.Size = New System.Drawing.Size(277, 15)
        Me.lbl_CurrentSong.TabIndex = 1
        Me.lbl_CurrentSong.Text = "Pod to PC"
        Me.lbl_CurrentSong.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.qtPlugin)
        Me.Panel1.Location = New System.Drawing.Point(6, 35)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(290, 16)
        Me.Panel1.TabIndex = 2
        '
        'qtPlugin
        '
        Me.qtPlugin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.qtPlugin.Enabled = True
        Me.qtPlugin.Location = New System.Drawing.Point(0, 0)
        Me.qtPlugin.Name = "qtPlugin"
        Me.qtPlugin.OcxState = CType(resources.GetObject("qtPlugin.OcxState"), System.Windows.Forms.AxHost.State)
        Me.qtPlugin.Size = New System.Drawing.Size(290, 16)
        Me.qtPlugin.TabIndex = 1
        '
        'lbl_CurrentArtist
        '
        Me.lbl_CurrentArtist.Location = New System.Drawing.Point(0, 20)
        Me.lbl_CurrentArtist.Name = "lbl_CurrentArtist"
        Me.lbl_CurrentArtist.Size = New System.Drawing.Size(301, 33)
        Me.lbl_CurrentArtist.TabIndex = 0
        Me.lbl_CurrentArtist.Text = "(double-click a track to preview)"
        Me.lbl_CurrentArtist.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.TreeView1)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.BackColor = System.Drawing.Color.SlateGray
        Me.SplitContainer3.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer3.Size = New System.Drawing.Size(792, 423)
        Me.SplitContainer3.SplitterDistance = 220
        Me.SplitContainer3.TabIndex = 0
        '
        'TreeView1
        '
        Me.TreeView1.BackColor = System.Drawing.Color.White
        Me.TreeView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.HideSelection = False
        Me.TreeView1.ImageIndex = 0
        Me.TreeView1.ImageList = Me.playlistIcons
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.SelectedImageIndex = 0
        Me.TreeView1.Size = New System.Drawing.Size(220, 423)
        Me.TreeView1.TabIndex = 0
        '
        'playlistIcons
        '
        Me.playlistIcons.ImageStream = CType(resources.GetObject("playlistIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.playlistIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.playlistIcons.Images.SetKeyName(0, "16x16-ipod.ico")
        Me.playlistIcons.Images.SetKeyName(1, "16x16-playlist.ico")
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tab_Summary)
        Me.TabControl1.Controls.Add(Me.tab_Songs)
        Me.TabControl1.Controls.Add(Me.tab_Playlists)
        Me.TabControl1.Controls.Add(Me.tab_VideoPreview)
        Me.TabControl1.Controls.Add(Me.tab_About)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ImageList = Me.tabIcons
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(568, 423)
        Me.TabControl1.TabIndex = 0
        '
        'tab_Summary
        '
        Me.tab_Summary.Controls.Add(Me.SplitContainer5)
        Me.tab_Summary.ImageIndex = 0
        Me.tab_Summary.Location = New System.Drawing.Point(4, 23)
        Me.tab_Summary.Name = "tab_Summary"
        Me.tab_Summary.Size = New System.Drawing.Size(560, 396)
        Me.tab_Summary.TabIndex = 6
        Me.tab_Summary.Text = "Summary"
        Me.tab_Summary.UseVisualStyleBackColor = True
        '
        'SplitContainer5
        '
        Me.SplitContainer5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer5.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer5.IsSplitterFixed = True
        Me.SplitContainer5.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer5.Name = "SplitContainer5"
        Me.SplitContainer5.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer5.Panel1
        '
        Me.SplitContainer5.Panel1.Controls.Add(Me.SplitContainer7)
        '
        'SplitContainer5.Panel2
        '
        Me.SplitContainer5.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(147, Byte), Integer))
        Me.SplitContainer5.Panel2.BackgroundImage = My.Resources.Resources.diskCapacityBarsBackground3
        Me.SplitContainer5.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SplitContainer5.Panel2.Controls.Add(Me.btn_AutoTransfer)
        Me.SplitContainer5.Panel2.Controls.Add(Me.pic_ipodRedCapBar)
        Me.SplitContainer5.Panel2.Controls.Add(Me.lbl_diskCapacityBars)
        Me.SplitContainer5.Panel2.Controls.Add(Me.lbl_HardDiskCapUsedNum)
        Me.SplitContainer5.Panel2.Controls.Add(Me.pic_iPodCapBar)
        Me.SplitContainer5.Panel2.Controls.Add(Me.lbl_iPodCapUsedNum)
        Me.SplitContainer5.Panel2.Controls.Add(Me.lbl_iPodCapBar)
        Me.SplitContainer5.Panel2.Controls.Add(Me.lbl_Used)
        Me.SplitContainer5.Panel2.Controls.Add(Me.lbl_HardDiskCap)
        Me.SplitContainer5.Panel2.Controls.Add(Me.lbl_Free)
        Me.SplitContainer5.Panel2.Controls.Add(Me.pic_HardDiskCapBar)
        Me.SplitContainer5.Panel2.Controls.Add(Me.lbl_HardDiskCapFree)
        Me.SplitContainer5.Panel2.Controls.Add(Me.lbl_iPodCapFreeNum)
        Me.SplitContainer5.Size = New System.Drawing.Size(560, 396)
        Me.SplitContainer5.SplitterDistance = 300
        Me.SplitContainer5.TabIndex = 0
        '
        'SplitContainer7
        '
        Me.SplitContainer7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer7.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer7.IsSplitterFixed = True
        Me.SplitContainer7.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer7.Name = "SplitContainer7"
        '
        'SplitContainer7.Panel1
        '
        Me.SplitContainer7.Panel1.Controls.Add(Me.PictureBox1)
        '
        'SplitContainer7.Panel2
        '
        Me.SplitContainer7.Panel2.Controls.Add(Me.lbl_podAndTunesVideos)
        Me.SplitContainer7.Panel2.Controls.Add(Me.lbl_podAndTunesMusic)
        Me.SplitContainer7.Panel2.Controls.Add(Me.lbl_podOnlyVideo)
        Me.SplitContainer7.Panel2.Controls.Add(Me.lbl_podOnlyMusic)
        Me.SplitContainer7.Panel2.Controls.Add(Me.lbl_iPod_Playlists)
        Me.SplitContainer7.Panel2.Controls.Add(Me.lbl_Playlists)
        Me.SplitContainer7.Panel2.Controls.Add(Me.lbl_iPodAndiTunes)
        Me.SplitContainer7.Panel2.Controls.Add(Me.lbl_iPod_Only)
        Me.SplitContainer7.Panel2.Controls.Add(Me.lbl_totalTrackCount)
        Me.SplitContainer7.Panel2.Controls.Add(Me.lbl_ipodCapacity)
        Me.SplitContainer7.Panel2.Controls.Add(Me.lbl_iPodName)
        Me.SplitContainer7.Panel2.Controls.Add(Me.lbl_VideoFiles)
        Me.SplitContainer7.Panel2.Controls.Add(Me.lbl_Music)
        Me.SplitContainer7.Panel2.Controls.Add(Me.lbl_TrackCount)
        Me.SplitContainer7.Panel2.Controls.Add(Me.lbl_Capacity)
        Me.SplitContainer7.Panel2.Controls.Add(Me.lbl_Name)
        Me.SplitContainer7.Size = New System.Drawing.Size(560, 300)
        Me.SplitContainer7.SplitterDistance = 231
        Me.SplitContainer7.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.connectiPodtoComputer
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(231, 310)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lbl_podAndTunesVideos
        '
        Me.lbl_podAndTunesVideos.AutoSize = True
        Me.lbl_podAndTunesVideos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_podAndTunesVideos.ImageIndex = 3
        Me.lbl_podAndTunesVideos.ImageList = Me.songListIcons
        Me.lbl_podAndTunesVideos.Location = New System.Drawing.Point(204, 242)
        Me.lbl_podAndTunesVideos.Name = "lbl_podAndTunesVideos"
        Me.lbl_podAndTunesVideos.Size = New System.Drawing.Size(83, 13)
        Me.lbl_podAndTunesVideos.TabIndex = 15
        Me.lbl_podAndTunesVideos.Text = "      tunesVideos"
        Me.lbl_podAndTunesVideos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'songListIcons
        '
        Me.songListIcons.ImageStream = CType(resources.GetObject("songListIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.songListIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.songListIcons.Images.SetKeyName(0, "16x16-check.ico")
        Me.songListIcons.Images.SetKeyName(1, "16x16-star.ico")
        Me.songListIcons.Images.SetKeyName(2, "16x16-lockedstar.ico")
        Me.songListIcons.Images.SetKeyName(3, "16x16-moviecheck.ico")
        Me.songListIcons.Images.SetKeyName(4, "16x16-moviechecklock.ico")
        Me.songListIcons.Images.SetKeyName(5, "16x16-moviestarlock.ico")
        Me.songListIcons.Images.SetKeyName(6, "16x16-moviestar.ico")
        Me.songListIcons.Images.SetKeyName(7, "arrow.ico")
        Me.songListIcons.Images.SetKeyName(8, "arrowcheck.ico")
        Me.songListIcons.Images.SetKeyName(9, "16x16-movie.ico")
        Me.songListIcons.Images.SetKeyName(10, "16x16-MusicNote2.ico")
        '
        'lbl_podAndTunesMusic
        '
        Me.lbl_podAndTunesMusic.AutoSize = True
        Me.lbl_podAndTunesMusic.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_podAndTunesMusic.ImageIndex = 0
        Me.lbl_podAndTunesMusic.ImageList = Me.songListIcons
        Me.lbl_podAndTunesMusic.Location = New System.Drawing.Point(204, 218)
        Me.lbl_podAndTunesMusic.Name = "lbl_podAndTunesMusic"
        Me.lbl_podAndTunesMusic.Size = New System.Drawing.Size(78, 13)
        Me.lbl_podAndTunesMusic.TabIndex = 14
        Me.lbl_podAndTunesMusic.Text = "      tunesMusic"
        Me.lbl_podAndTunesMusic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_podOnlyVideo
        '
        Me.lbl_podOnlyVideo.AutoSize = True
        Me.lbl_podOnlyVideo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_podOnlyVideo.ImageIndex = 6
        Me.lbl_podOnlyVideo.ImageList = Me.songListIcons
        Me.lbl_podOnlyVideo.Location = New System.Drawing.Point(78, 242)
        Me.lbl_podOnlyVideo.Name = "lbl_podOnlyVideo"
        Me.lbl_podOnlyVideo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_podOnlyVideo.Size = New System.Drawing.Size(75, 13)
        Me.lbl_podOnlyVideo.TabIndex = 13
        Me.lbl_podOnlyVideo.Text = "      podVideos"
        Me.lbl_podOnlyVideo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_podOnlyMusic
        '
        Me.lbl_podOnlyMusic.AutoSize = True
        Me.lbl_podOnlyMusic.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_podOnlyMusic.ImageIndex = 1
        Me.lbl_podOnlyMusic.ImageList = Me.songListIcons
        Me.lbl_podOnlyMusic.Location = New System.Drawing.Point(78, 218)
        Me.lbl_podOnlyMusic.Name = "lbl_podOnlyMusic"
        Me.lbl_podOnlyMusic.Size = New System.Drawing.Size(73, 13)
        Me.lbl_podOnlyMusic.TabIndex = 12
        Me.lbl_podOnlyMusic.Text = "       podMusic"
        Me.lbl_podOnlyMusic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_iPod_Playlists
        '
        Me.lbl_iPod_Playlists.AutoSize = True
        Me.lbl_iPod_Playlists.Location = New System.Drawing.Point(130, 123)
        Me.lbl_iPod_Playlists.Name = "lbl_iPod_Playlists"
        Me.lbl_iPod_Playlists.Size = New System.Drawing.Size(13, 13)
        Me.lbl_iPod_Playlists.TabIndex = 11
        Me.lbl_iPod_Playlists.Text = "?"
        '
        'lbl_Playlists
        '
        Me.lbl_Playlists.Location = New System.Drawing.Point(15, 123)
        Me.lbl_Playlists.Name = "lbl_Playlists"
        Me.lbl_Playlists.Size = New System.Drawing.Size(104, 13)
        Me.lbl_Playlists.TabIndex = 10
        Me.lbl_Playlists.Text = "Total # of Playlists:"
        Me.lbl_Playlists.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_iPodAndiTunes
        '
        Me.lbl_iPodAndiTunes.AutoSize = True
        Me.lbl_iPodAndiTunes.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_iPodAndiTunes.Location = New System.Drawing.Point(209, 195)
        Me.lbl_iPodAndiTunes.Name = "lbl_iPodAndiTunes"
        Me.lbl_iPodAndiTunes.Size = New System.Drawing.Size(86, 13)
        Me.lbl_iPodAndiTunes.TabIndex = 9
        Me.lbl_iPodAndiTunes.Text = "Already in iTunes"
        '
        'lbl_iPod_Only
        '
        Me.lbl_iPod_Only.AutoSize = True
        Me.lbl_iPod_Only.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_iPod_Only.Location = New System.Drawing.Point(92, 195)
        Me.lbl_iPod_Only.Name = "lbl_iPod_Only"
        Me.lbl_iPod_Only.Size = New System.Drawing.Size(67, 13)
        Me.lbl_iPod_Only.TabIndex = 8
        Me.lbl_iPod_Only.Text = "Not in iTunes"
        '
        'lbl_totalTrackCount
        '
        Me.lbl_totalTrackCount.AutoSize = True
        Me.lbl_totalTrackCount.Location = New System.Drawing.Point(130, 99)
        Me.lbl_totalTrackCount.Name = "lbl_totalTrackCount"
        Me.lbl_totalTrackCount.Size = New System.Drawing.Size(13, 13)
        Me.lbl_totalTrackCount.TabIndex = 7
        Me.lbl_totalTrackCount.Text = "?"
        '
        'lbl_ipodCapacity
        '
        Me.lbl_ipodCapacity.AutoSize = True
        Me.lbl_ipodCapacity.Location = New System.Drawing.Point(129, 73)
        Me.lbl_ipodCapacity.Name = "lbl_ipodCapacity"
        Me.lbl_ipodCapacity.Size = New System.Drawing.Size(13, 13)
        Me.lbl_ipodCapacity.TabIndex = 6
        Me.lbl_ipodCapacity.Text = "?"
        '
        'lbl_iPodName
        '
        Me.lbl_iPodName.AutoSize = True
        Me.lbl_iPodName.Location = New System.Drawing.Point(129, 46)
        Me.lbl_iPodName.Name = "lbl_iPodName"
        Me.lbl_iPodName.Size = New System.Drawing.Size(13, 13)
        Me.lbl_iPodName.TabIndex = 5
        Me.lbl_iPodName.Text = "?"
        '
        'lbl_VideoFiles
        '
        Me.lbl_VideoFiles.Location = New System.Drawing.Point(2, 242)
        Me.lbl_VideoFiles.Name = "lbl_VideoFiles"
        Me.lbl_VideoFiles.Size = New System.Drawing.Size(68, 13)
        Me.lbl_VideoFiles.TabIndex = 4
        Me.lbl_VideoFiles.Text = "Video Files:"
        Me.lbl_VideoFiles.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Music
        '
        Me.lbl_Music.Location = New System.Drawing.Point(2, 218)
        Me.lbl_Music.Name = "lbl_Music"
        Me.lbl_Music.Size = New System.Drawing.Size(68, 13)
        Me.lbl_Music.TabIndex = 3
        Me.lbl_Music.Text = "Music Files:"
        Me.lbl_Music.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_TrackCount
        '
        Me.lbl_TrackCount.Location = New System.Drawing.Point(18, 99)
        Me.lbl_TrackCount.Name = "lbl_TrackCount"
        Me.lbl_TrackCount.Size = New System.Drawing.Size(101, 13)
        Me.lbl_TrackCount.TabIndex = 2
        Me.lbl_TrackCount.Text = "Total # of Tracks:"
        Me.lbl_TrackCount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Capacity
        '
        Me.lbl_Capacity.Location = New System.Drawing.Point(18, 73)
        Me.lbl_Capacity.Name = "lbl_Capacity"
        Me.lbl_Capacity.Size = New System.Drawing.Size(101, 13)
        Me.lbl_Capacity.TabIndex = 1
        Me.lbl_Capacity.Text = "Capacity:"
        Me.lbl_Capacity.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Name
        '
        Me.lbl_Name.Location = New System.Drawing.Point(18, 46)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(101, 13)
        Me.lbl_Name.TabIndex = 0
        Me.lbl_Name.Text = "iPod Name:"
        Me.lbl_Name.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn_AutoTransfer
        '
        Me.btn_AutoTransfer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_AutoTransfer.BackColor = System.Drawing.Color.Transparent
        Me.btn_AutoTransfer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_AutoTransfer.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.btn_AutoTransfer.FlatAppearance.BorderSize = 0
        Me.btn_AutoTransfer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btn_AutoTransfer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_AutoTransfer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_AutoTransfer.Image = My.Resources.Resources.autoTransferBtn
        Me.btn_AutoTransfer.Location = New System.Drawing.Point(439, 1)
        Me.btn_AutoTransfer.Name = "btn_AutoTransfer"
        Me.btn_AutoTransfer.Size = New System.Drawing.Size(118, 88)
        Me.btn_AutoTransfer.TabIndex = 0
        Me.btn_AutoTransfer.UseVisualStyleBackColor = False
        '
        'pic_ipodRedCapBar
        '
        Me.pic_ipodRedCapBar.BackgroundImage = My.Resources.Resources.diskCapacityRedBar2_Trans
        Me.pic_ipodRedCapBar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_ipodRedCapBar.InitialImage = Nothing
        Me.pic_ipodRedCapBar.Location = New System.Drawing.Point(76, 13)
        Me.pic_ipodRedCapBar.Name = "pic_ipodRedCapBar"
        Me.pic_ipodRedCapBar.Size = New System.Drawing.Size(257, 33)
        Me.pic_ipodRedCapBar.TabIndex = 7
        Me.pic_ipodRedCapBar.TabStop = False
        Me.pic_ipodRedCapBar.Visible = False
        '
        'lbl_diskCapacityBars
        '
        Me.lbl_diskCapacityBars.AutoSize = True
        Me.lbl_diskCapacityBars.ForeColor = System.Drawing.Color.White
        Me.lbl_diskCapacityBars.Location = New System.Drawing.Point(171, 0)
        Me.lbl_diskCapacityBars.Name = "lbl_diskCapacityBars"
        Me.lbl_diskCapacityBars.Size = New System.Drawing.Size(99, 13)
        Me.lbl_diskCapacityBars.TabIndex = 4
        Me.lbl_diskCapacityBars.Text = "Disk Capacity (GBs)"
        '
        'lbl_HardDiskCapUsedNum
        '
        Me.lbl_HardDiskCapUsedNum.AutoSize = True
        Me.lbl_HardDiskCapUsedNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_HardDiskCapUsedNum.ForeColor = System.Drawing.Color.White
        Me.lbl_HardDiskCapUsedNum.Location = New System.Drawing.Point(337, 60)
        Me.lbl_HardDiskCapUsedNum.Name = "lbl_HardDiskCapUsedNum"
        Me.lbl_HardDiskCapUsedNum.Size = New System.Drawing.Size(10, 12)
        Me.lbl_HardDiskCapUsedNum.TabIndex = 8
        Me.lbl_HardDiskCapUsedNum.Text = "?"
        '
        'pic_iPodCapBar
        '
        Me.pic_iPodCapBar.Image = My.Resources.Resources.diskCapacityOrangeBar2_Trans
        Me.pic_iPodCapBar.Location = New System.Drawing.Point(77, 13)
        Me.pic_iPodCapBar.Name = "pic_iPodCapBar"
        Me.pic_iPodCapBar.Size = New System.Drawing.Size(256, 34)
        Me.pic_iPodCapBar.TabIndex = 0
        Me.pic_iPodCapBar.TabStop = False
        Me.pic_iPodCapBar.Visible = False
        '
        'lbl_iPodCapUsedNum
        '
        Me.lbl_iPodCapUsedNum.AutoSize = True
        Me.lbl_iPodCapUsedNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_iPodCapUsedNum.ForeColor = System.Drawing.Color.White
        Me.lbl_iPodCapUsedNum.Location = New System.Drawing.Point(337, 23)
        Me.lbl_iPodCapUsedNum.Name = "lbl_iPodCapUsedNum"
        Me.lbl_iPodCapUsedNum.Size = New System.Drawing.Size(10, 12)
        Me.lbl_iPodCapUsedNum.TabIndex = 6
        Me.lbl_iPodCapUsedNum.Text = "?"
        '
        'lbl_iPodCapBar
        '
        Me.lbl_iPodCapBar.AutoSize = True
        Me.lbl_iPodCapBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_iPodCapBar.ForeColor = System.Drawing.Color.White
        Me.lbl_iPodCapBar.Location = New System.Drawing.Point(20, 23)
        Me.lbl_iPodCapBar.Name = "lbl_iPodCapBar"
        Me.lbl_iPodCapBar.Size = New System.Drawing.Size(28, 13)
        Me.lbl_iPodCapBar.TabIndex = 1
        Me.lbl_iPodCapBar.Text = "iPod"
        '
        'lbl_Used
        '
        Me.lbl_Used.AutoSize = True
        Me.lbl_Used.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Used.ForeColor = System.Drawing.Color.White
        Me.lbl_Used.Location = New System.Drawing.Point(334, 4)
        Me.lbl_Used.Name = "lbl_Used"
        Me.lbl_Used.Size = New System.Drawing.Size(31, 13)
        Me.lbl_Used.TabIndex = 5
        Me.lbl_Used.Text = "Used"
        '
        'lbl_HardDiskCap
        '
        Me.lbl_HardDiskCap.AutoSize = True
        Me.lbl_HardDiskCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_HardDiskCap.ForeColor = System.Drawing.Color.White
        Me.lbl_HardDiskCap.Location = New System.Drawing.Point(3, 60)
        Me.lbl_HardDiskCap.Name = "lbl_HardDiskCap"
        Me.lbl_HardDiskCap.Size = New System.Drawing.Size(54, 13)
        Me.lbl_HardDiskCap.TabIndex = 2
        Me.lbl_HardDiskCap.Text = "Hard Disk"
        '
        'lbl_Free
        '
        Me.lbl_Free.AutoSize = True
        Me.lbl_Free.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Free.ForeColor = System.Drawing.Color.White
        Me.lbl_Free.Location = New System.Drawing.Point(385, 4)
        Me.lbl_Free.Name = "lbl_Free"
        Me.lbl_Free.Size = New System.Drawing.Size(28, 13)
        Me.lbl_Free.TabIndex = 10
        Me.lbl_Free.Text = "Free"
        '
        'pic_HardDiskCapBar
        '
        Me.pic_HardDiskCapBar.Image = My.Resources.Resources.diskCapacityGreenBar_trans
        Me.pic_HardDiskCapBar.Location = New System.Drawing.Point(76, 50)
        Me.pic_HardDiskCapBar.Name = "pic_HardDiskCapBar"
        Me.pic_HardDiskCapBar.Size = New System.Drawing.Size(257, 33)
        Me.pic_HardDiskCapBar.TabIndex = 3
        Me.pic_HardDiskCapBar.TabStop = False
        Me.pic_HardDiskCapBar.Visible = False
        '
        'lbl_HardDiskCapFree
        '
        Me.lbl_HardDiskCapFree.AutoSize = True
        Me.lbl_HardDiskCapFree.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_HardDiskCapFree.ForeColor = System.Drawing.Color.White
        Me.lbl_HardDiskCapFree.Location = New System.Drawing.Point(385, 60)
        Me.lbl_HardDiskCapFree.Name = "lbl_HardDiskCapFree"
        Me.lbl_HardDiskCapFree.Size = New System.Drawing.Size(10, 12)
        Me.lbl_HardDiskCapFree.TabIndex = 9
        Me.lbl_HardDiskCapFree.Text = "?"
        '
        'lbl_iPodCapFreeNum
        '
        Me.lbl_iPodCapFreeNum.AutoSize = True
        Me.lbl_iPodCapFreeNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_iPodCapFreeNum.ForeColor = System.Drawing.Color.White
        Me.lbl_iPodCapFreeNum.Location = New System.Drawing.Point(385, 23)
        Me.lbl_iPodCapFreeNum.Name = "lbl_iPodCapFreeNum"
        Me.lbl_iPodCapFreeNum.Size = New System.Drawing.Size(10, 12)
        Me.lbl_iPodCapFreeNum.TabIndex = 7
        Me.lbl_iPodCapFreeNum.Text = "?"
        '
        'tab_Songs
        '
        Me.tab_Songs.Controls.Add(Me.SplitContainer8)
        Me.tab_Songs.ImageIndex = 1
        Me.tab_Songs.Location = New System.Drawing.Point(4, 23)
        Me.tab_Songs.Name = "tab_Songs"
        Me.tab_Songs.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_Songs.Size = New System.Drawing.Size(560, 396)
        Me.tab_Songs.TabIndex = 1
        Me.tab_Songs.Text = "Music & Video Track Transfer"
        Me.tab_Songs.UseVisualStyleBackColor = True
        '
        'SplitContainer8
        '
        Me.SplitContainer8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer8.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer8.IsSplitterFixed = True
        Me.SplitContainer8.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer8.Name = "SplitContainer8"
        Me.SplitContainer8.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer8.Panel1
        '
        Me.SplitContainer8.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer8.Panel1.BackgroundImage = My.Resources.Resources.GrayBar1
        Me.SplitContainer8.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SplitContainer8.Panel1.Controls.Add(Me.checkBox_Transfered)
        Me.SplitContainer8.Panel1.Controls.Add(Me.checkBox_Video)
        Me.SplitContainer8.Panel1.Controls.Add(Me.checkBox_Protected)
        Me.SplitContainer8.Panel1.Controls.Add(Me.checkBox_Music)
        Me.SplitContainer8.Panel1.Controls.Add(Me.checkBox_inItunes)
        Me.SplitContainer8.Panel1.Controls.Add(Me.checkBox_Unprotected)
        Me.SplitContainer8.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer8.Panel1.Controls.Add(Me.lbl_PlaylistName)
        '
        'SplitContainer8.Panel2
        '
        Me.SplitContainer8.Panel2.Controls.Add(Me.SplitContainer9)
        Me.SplitContainer8.Size = New System.Drawing.Size(554, 390)
        Me.SplitContainer8.SplitterWidth = 1
        Me.SplitContainer8.TabIndex = 1
        '
        'checkBox_Transfered
        '
        Me.checkBox_Transfered.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.checkBox_Transfered.Checked = True
        Me.checkBox_Transfered.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBox_Transfered.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.checkBox_Transfered.ImageIndex = 8
        Me.checkBox_Transfered.ImageList = Me.songListIcons
        Me.checkBox_Transfered.Location = New System.Drawing.Point(416, 27)
        Me.checkBox_Transfered.Margin = New System.Windows.Forms.Padding(1)
        Me.checkBox_Transfered.Name = "checkBox_Transfered"
        Me.checkBox_Transfered.Size = New System.Drawing.Size(145, 21)
        Me.checkBox_Transfered.TabIndex = 7
        Me.checkBox_Transfered.Text = "Transferred"
        Me.checkBox_Transfered.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.checkBox_Transfered.UseVisualStyleBackColor = True
        '
        'checkBox_Video
        '
        Me.checkBox_Video.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.checkBox_Video.Checked = True
        Me.checkBox_Video.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBox_Video.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.checkBox_Video.ImageIndex = 9
        Me.checkBox_Video.ImageList = Me.songListIcons
        Me.checkBox_Video.Location = New System.Drawing.Point(219, 28)
        Me.checkBox_Video.Margin = New System.Windows.Forms.Padding(1)
        Me.checkBox_Video.Name = "checkBox_Video"
        Me.checkBox_Video.Size = New System.Drawing.Size(92, 19)
        Me.checkBox_Video.TabIndex = 9
        Me.checkBox_Video.Text = "Videos"
        Me.checkBox_Video.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.checkBox_Video.UseVisualStyleBackColor = True
        '
        'checkBox_Protected
        '
        Me.checkBox_Protected.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.checkBox_Protected.Checked = True
        Me.checkBox_Protected.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBox_Protected.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.checkBox_Protected.ImageIndex = 2
        Me.checkBox_Protected.ImageList = Me.songListIcons
        Me.checkBox_Protected.Location = New System.Drawing.Point(313, 26)
        Me.checkBox_Protected.Margin = New System.Windows.Forms.Padding(1)
        Me.checkBox_Protected.Name = "checkBox_Protected"
        Me.checkBox_Protected.Size = New System.Drawing.Size(115, 22)
        Me.checkBox_Protected.TabIndex = 6
        Me.checkBox_Protected.Text = "Protected"
        Me.checkBox_Protected.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.checkBox_Protected.UseVisualStyleBackColor = True
        '
        'checkBox_Music
        '
        Me.checkBox_Music.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.checkBox_Music.Checked = True
        Me.checkBox_Music.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBox_Music.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.checkBox_Music.ImageIndex = 10
        Me.checkBox_Music.ImageList = Me.songListIcons
        Me.checkBox_Music.Location = New System.Drawing.Point(219, 2)
        Me.checkBox_Music.Margin = New System.Windows.Forms.Padding(1)
        Me.checkBox_Music.Name = "checkBox_Music"
        Me.checkBox_Music.Size = New System.Drawing.Size(92, 27)
        Me.checkBox_Music.TabIndex = 8
        Me.checkBox_Music.Text = "Music"
        Me.checkBox_Music.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.checkBox_Music.UseVisualStyleBackColor = True
        '
        'checkBox_inItunes
        '
        Me.checkBox_inItunes.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.checkBox_inItunes.Checked = True
        Me.checkBox_inItunes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBox_inItunes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.checkBox_inItunes.ImageIndex = 0
        Me.checkBox_inItunes.ImageList = Me.songListIcons
        Me.checkBox_inItunes.Location = New System.Drawing.Point(416, 3)
        Me.checkBox_inItunes.Margin = New System.Windows.Forms.Padding(1)
        Me.checkBox_inItunes.Name = "checkBox_inItunes"
        Me.checkBox_inItunes.Size = New System.Drawing.Size(145, 25)
        Me.checkBox_inItunes.TabIndex = 5
        Me.checkBox_inItunes.Text = "Tracks in iTunes"
        Me.checkBox_inItunes.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.checkBox_inItunes.UseVisualStyleBackColor = True
        '
        'checkBox_Unprotected
        '
        Me.checkBox_Unprotected.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.checkBox_Unprotected.Checked = True
        Me.checkBox_Unprotected.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBox_Unprotected.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.checkBox_Unprotected.ImageIndex = 1
        Me.checkBox_Unprotected.ImageList = Me.songListIcons
        Me.checkBox_Unprotected.Location = New System.Drawing.Point(313, 3)
        Me.checkBox_Unprotected.Margin = New System.Windows.Forms.Padding(1)
        Me.checkBox_Unprotected.Name = "checkBox_Unprotected"
        Me.checkBox_Unprotected.Size = New System.Drawing.Size(115, 24)
        Me.checkBox_Unprotected.TabIndex = 4
        Me.checkBox_Unprotected.Text = "Unprotected"
        Me.checkBox_Unprotected.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.checkBox_Unprotected.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label3.Location = New System.Drawing.Point(150, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 18)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Show:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_PlaylistName
        '
        Me.lbl_PlaylistName.AutoSize = True
        Me.lbl_PlaylistName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PlaylistName.Location = New System.Drawing.Point(3, 25)
        Me.lbl_PlaylistName.Name = "lbl_PlaylistName"
        Me.lbl_PlaylistName.Size = New System.Drawing.Size(95, 15)
        Me.lbl_PlaylistName.TabIndex = 0
        Me.lbl_PlaylistName.Text = "Playlist Name"
        '
        'SplitContainer9
        '
        Me.SplitContainer9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer9.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer9.IsSplitterFixed = True
        Me.SplitContainer9.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer9.Name = "SplitContainer9"
        Me.SplitContainer9.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer9.Panel1
        '
        Me.SplitContainer9.Panel1.Controls.Add(Me.ListView2)
        '
        'SplitContainer9.Panel2
        '
        Me.SplitContainer9.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer9.Panel2.Controls.Add(Me.checkBox_checkAll)
        Me.SplitContainer9.Panel2.Controls.Add(Me.lbl_tracksTimeSize)
        Me.SplitContainer9.Size = New System.Drawing.Size(554, 339)
        Me.SplitContainer9.SplitterDistance = 313
        Me.SplitContainer9.SplitterWidth = 1
        Me.SplitContainer9.TabIndex = 11
        '
        'ListView2
        '
        Me.ListView2.AllowColumnReorder = True
        Me.ListView2.BackColor = System.Drawing.Color.White
        Me.ListView2.CheckBoxes = True
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_ItemNum, Me.columnName, Me.columnArtist, Me.columnTime, Me.col_Genre, Me.col_FileType, Me.col_Stars, Me.col_Size, Me.col_PlayCount, Me.col_hiddenNum, Me.col_hiddenTime, Me.col_hiddenSize, Me.col_hiddenPlaycount, Me.columnAlbum})
        Me.ListView2.ContextMenuStrip = Me.ListView2RightClickMenu
        Me.ListView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView2.FullRowSelect = True
        Me.ListView2.HideSelection = False
        Me.ListView2.Location = New System.Drawing.Point(0, 0)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(554, 313)
        Me.ListView2.SmallImageList = Me.songListIcons
        Me.ListView2.TabIndex = 0
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'col_ItemNum
        '
        Me.col_ItemNum.Text = "Track #"
        Me.col_ItemNum.Width = 80
        '
        'columnName
        '
        Me.columnName.Text = "Name"
        Me.columnName.Width = 170
        '
        'columnArtist
        '
        Me.columnArtist.Text = "Artist"
        Me.columnArtist.Width = 170
        '
        'columnTime
        '
        Me.columnTime.Text = "Time"
        Me.columnTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'col_Genre
        '
        Me.col_Genre.Text = "Genre"
        '
        'col_FileType
        '
        Me.col_FileType.DisplayIndex = 6
        Me.col_FileType.Text = "File Type"
        Me.col_FileType.Width = 160
        '
        'col_Stars
        '
        Me.col_Stars.DisplayIndex = 7
        Me.col_Stars.Text = "Rating"
        Me.col_Stars.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'col_Size
        '
        Me.col_Size.DisplayIndex = 8
        Me.col_Size.Text = "Size (MB)"
        Me.col_Size.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'col_PlayCount
        '
        Me.col_PlayCount.DisplayIndex = 9
        Me.col_PlayCount.Text = "Play Count"
        Me.col_PlayCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.col_PlayCount.Width = 70
        '
        'col_hiddenNum
        '
        Me.col_hiddenNum.DisplayIndex = 10
        Me.col_hiddenNum.Width = 0
        '
        'col_hiddenTime
        '
        Me.col_hiddenTime.DisplayIndex = 12
        Me.col_hiddenTime.Width = 0
        '
        'col_hiddenSize
        '
        Me.col_hiddenSize.Width = 0
        '
        'col_hiddenPlaycount
        '
        Me.col_hiddenPlaycount.DisplayIndex = 13
        Me.col_hiddenPlaycount.Width = 0
        '
        'columnAlbum
        '
        Me.columnAlbum.DisplayIndex = 5
        Me.columnAlbum.Text = "Album"
        Me.columnAlbum.Width = 130
        '
        'ListView2RightClickMenu
        '
        Me.ListView2RightClickMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.checkSelected, Me.unCheckSelected})
        Me.ListView2RightClickMenu.Name = "ContextMenuStrip1"
        Me.ListView2RightClickMenu.Size = New System.Drawing.Size(170, 48)
        '
        'checkSelected
        '
        Me.checkSelected.Name = "checkSelected"
        Me.checkSelected.Size = New System.Drawing.Size(169, 22)
        Me.checkSelected.Text = "Check Selected"
        '
        'unCheckSelected
        '
        Me.unCheckSelected.Name = "unCheckSelected"
        Me.unCheckSelected.Size = New System.Drawing.Size(169, 22)
        Me.unCheckSelected.Text = "UnCheck Selected"
        '
        'checkBox_checkAll
        '
        Me.checkBox_checkAll.AutoSize = True
        Me.checkBox_checkAll.Location = New System.Drawing.Point(6, 5)
        Me.checkBox_checkAll.Name = "checkBox_checkAll"
        Me.checkBox_checkAll.Size = New System.Drawing.Size(181, 17)
        Me.checkBox_checkAll.TabIndex = 1
        Me.checkBox_checkAll.Text = "Check All Tracks Currently Shown"
        Me.checkBox_checkAll.UseVisualStyleBackColor = True
        '
        'lbl_tracksTimeSize
        '
        Me.lbl_tracksTimeSize.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lbl_tracksTimeSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_tracksTimeSize.Location = New System.Drawing.Point(270, -117)
        Me.lbl_tracksTimeSize.Name = "lbl_tracksTimeSize"
        Me.lbl_tracksTimeSize.Size = New System.Drawing.Size(284, 23)
        Me.lbl_tracksTimeSize.TabIndex = 6
        Me.lbl_tracksTimeSize.Text = "Tracks / Time / Size"
        Me.lbl_tracksTimeSize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_tracksTimeSize.Visible = False
        '
        'tab_Playlists
        '
        Me.tab_Playlists.BackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.tab_Playlists.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tab_Playlists.Controls.Add(Me.checkBox_AllPlaylists)
        Me.tab_Playlists.Controls.Add(Me.Label7)
        Me.tab_Playlists.Controls.Add(Me.RadioButton2)
        Me.tab_Playlists.Controls.Add(Me.RadioButton1)
        Me.tab_Playlists.Controls.Add(Me.list_iPodPlaylists)
        Me.tab_Playlists.ImageIndex = 2
        Me.tab_Playlists.Location = New System.Drawing.Point(4, 23)
        Me.tab_Playlists.Name = "tab_Playlists"
        Me.tab_Playlists.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_Playlists.Size = New System.Drawing.Size(560, 396)
        Me.tab_Playlists.TabIndex = 5
        Me.tab_Playlists.Text = "Playlist Transfer"
        '
        'checkBox_AllPlaylists
        '
        Me.checkBox_AllPlaylists.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.checkBox_AllPlaylists.AutoSize = True
        Me.checkBox_AllPlaylists.Location = New System.Drawing.Point(32, 347)
        Me.checkBox_AllPlaylists.Name = "checkBox_AllPlaylists"
        Me.checkBox_AllPlaylists.Size = New System.Drawing.Size(109, 17)
        Me.checkBox_AllPlaylists.TabIndex = 4
        Me.checkBox_AllPlaylists.Text = "Check All Playlists"
        Me.checkBox_AllPlaylists.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(72, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(145, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Build Playlist(s) in iTunes with:"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(239, 29)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(160, 17)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.Text = "only tracks currently in iTunes"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(239, 11)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(225, 17)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "all songs (transfer missing songs from iPod)"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'list_iPodPlaylists
        '
        Me.list_iPodPlaylists.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.list_iPodPlaylists.CheckBoxes = True
        Me.list_iPodPlaylists.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_PlaylistName, Me.col_TracksOnPC, Me.col_PlaylistTime, Me.col_PlaylistSize})
        Me.list_iPodPlaylists.FullRowSelect = True
        Me.list_iPodPlaylists.Location = New System.Drawing.Point(24, 52)
        Me.list_iPodPlaylists.Name = "list_iPodPlaylists"
        Me.list_iPodPlaylists.Size = New System.Drawing.Size(513, 292)
        Me.list_iPodPlaylists.SmallImageList = Me.playlistIcons
        Me.list_iPodPlaylists.TabIndex = 0
        Me.list_iPodPlaylists.UseCompatibleStateImageBehavior = False
        Me.list_iPodPlaylists.View = System.Windows.Forms.View.Details
        '
        'col_PlaylistName
        '
        Me.col_PlaylistName.Text = "Playlist Name"
        Me.col_PlaylistName.Width = 247
        '
        'col_TracksOnPC
        '
        Me.col_TracksOnPC.Text = "Tracks in iTunes / Total"
        Me.col_TracksOnPC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.col_TracksOnPC.Width = 119
        '
        'col_PlaylistTime
        '
        Me.col_PlaylistTime.Text = "Time"
        Me.col_PlaylistTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.col_PlaylistTime.Width = 64
        '
        'col_PlaylistSize
        '
        Me.col_PlaylistSize.Text = "Size"
        Me.col_PlaylistSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tab_VideoPreview
        '
        Me.tab_VideoPreview.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.tab_VideoPreview.Controls.Add(Me.SplitContainer10)
        Me.tab_VideoPreview.ForeColor = System.Drawing.SystemColors.Control
        Me.tab_VideoPreview.ImageIndex = 3
        Me.tab_VideoPreview.Location = New System.Drawing.Point(4, 23)
        Me.tab_VideoPreview.Name = "tab_VideoPreview"
        Me.tab_VideoPreview.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_VideoPreview.Size = New System.Drawing.Size(560, 396)
        Me.tab_VideoPreview.TabIndex = 7
        Me.tab_VideoPreview.Text = "Video Preview"
        '
        'SplitContainer10
        '
        Me.SplitContainer10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer10.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer10.IsSplitterFixed = True
        Me.SplitContainer10.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer10.Name = "SplitContainer10"
        Me.SplitContainer10.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer10.Panel1
        '
        Me.SplitContainer10.Panel1.Controls.Add(Me.panel_qtVideoPanel)
        '
        'SplitContainer10.Panel2
        '
        Me.SplitContainer10.Panel2.Controls.Add(Me.listView_VideoPreview)
        Me.SplitContainer10.Panel2.Controls.Add(Me.lbl_availableVideos)
        Me.SplitContainer10.Size = New System.Drawing.Size(554, 390)
        Me.SplitContainer10.SplitterDistance = 235
        Me.SplitContainer10.TabIndex = 6
        '
        'panel_qtVideoPanel
        '
        Me.panel_qtVideoPanel.BackColor = System.Drawing.Color.Black
        Me.panel_qtVideoPanel.Controls.Add(Me.QTPlugin3)
        Me.panel_qtVideoPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel_qtVideoPanel.Location = New System.Drawing.Point(0, 0)
        Me.panel_qtVideoPanel.Name = "panel_qtVideoPanel"
        Me.panel_qtVideoPanel.Size = New System.Drawing.Size(554, 235)
        Me.panel_qtVideoPanel.TabIndex = 5
        '
        'QTPlugin3
        '
        Me.QTPlugin3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.QTPlugin3.Enabled = True
        Me.QTPlugin3.Location = New System.Drawing.Point(0, 0)
        Me.QTPlugin3.Name = "QTPlugin3"
        Me.QTPlugin3.OcxState = CType(resources.GetObject("QTPlugin3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.QTPlugin3.Size = New System.Drawing.Size(554, 235)
        Me.QTPlugin3.TabIndex = 0
        '
        'listView_VideoPreview
        '
        Me.listView_VideoPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.listView_VideoPreview.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_VideoNum, Me.col_VideoName, Me.col_VideoArtist, Me.col_VideoTime, Me.col_VideoSize})
        Me.listView_VideoPreview.FullRowSelect = True
        Me.listView_VideoPreview.Location = New System.Drawing.Point(9, 18)
        Me.listView_VideoPreview.Name = "listView_VideoPreview"
        Me.listView_VideoPreview.Size = New System.Drawing.Size(536, 130)
        Me.listView_VideoPreview.SmallImageList = Me.songListIcons
        Me.listView_VideoPreview.TabIndex = 4
        Me.listView_VideoPreview.UseCompatibleStateImageBehavior = False
        Me.listView_VideoPreview.View = System.Windows.Forms.View.Details
        '
        'col_VideoNum
        '
        Me.col_VideoNum.Text = "#"
        Me.col_VideoNum.Width = 50
        '
        'col_VideoName
        '
        Me.col_VideoName.Text = "Name"
        Me.col_VideoName.Width = 200
        '
        'col_VideoArtist
        '
        Me.col_VideoArtist.Text = "Artist"
        Me.col_VideoArtist.Width = 160
        '
        'col_VideoTime
        '
        Me.col_VideoTime.Text = "Time"
        '
        'col_VideoSize
        '
        Me.col_VideoSize.Text = "Size (MB)"
        '
        'lbl_availableVideos
        '
        Me.lbl_availableVideos.AutoSize = True
        Me.lbl_availableVideos.ForeColor = System.Drawing.Color.Black
        Me.lbl_availableVideos.Location = New System.Drawing.Point(6, 2)
        Me.lbl_availableVideos.Name = "lbl_availableVideos"
        Me.lbl_availableVideos.Size = New System.Drawing.Size(363, 13)
        Me.lbl_availableVideos.TabIndex = 3
        Me.lbl_availableVideos.Text = "Available Video Previews (protected videos cannot be shown as a preview):"
        '
        'tab_About
        '
        Me.tab_About.BackColor = System.Drawing.Color.SlateGray
        Me.tab_About.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tab_About.Controls.Add(Me.Panel2)
        Me.tab_About.Location = New System.Drawing.Point(4, 23)
        Me.tab_About.Name = "tab_About"
        Me.tab_About.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_About.Size = New System.Drawing.Size(560, 396)
        Me.tab_About.TabIndex = 8
        Me.tab_About.Text = "Register Pod to PC"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.SlateGray
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.TextBox6)
        Me.Panel2.Controls.Add(Me.lbl_regKeyError)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.TextBox4)
        Me.Panel2.Controls.Add(Me.TextBox3)
        Me.Panel2.Controls.Add(Me.TextBox2)
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Location = New System.Drawing.Point(13, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(536, 381)
        Me.Panel2.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(38, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(177, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Pod To PC Online Store News Feed:"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(216, 233)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(111, 27)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "Buy Now!"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.Gainsboro
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(25, 26)
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(492, 197)
        Me.TextBox6.TabIndex = 10
        Me.TextBox6.Text = "Visit our online store at www.onlinestore.example to purchase a registration code!"
        '
        'lbl_regKeyError
        '
        Me.lbl_regKeyError.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_regKeyError.AutoSize = True
        Me.lbl_regKeyError.BackColor = System.Drawing.Color.Transparent
        Me.lbl_regKeyError.ForeColor = System.Drawing.Color.Red
        Me.lbl_regKeyError.Location = New System.Drawing.Point(99, 321)
        Me.lbl_regKeyError.Name = "lbl_regKeyError"
        Me.lbl_regKeyError.Size = New System.Drawing.Size(163, 13)
        Me.lbl_regKeyError.TabIndex = 9
        Me.lbl_regKeyError.Text = "Registration Key Not Recognized."
        Me.lbl_regKeyError.Visible = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(51, 358)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(444, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "WARNING: Using the same registration key on multiple computers may deactivate thi" & _
            "s product."
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(358, 299)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(55, 19)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Unlock"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(99, 283)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(139, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Enter Registration Key Here:"
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox4.Location = New System.Drawing.Point(294, 299)
        Me.TextBox4.MaxLength = 5
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(58, 19)
        Me.TextBox4.TabIndex = 4
        '
        'TextBox3
        '
        Me.TextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox3.Location = New System.Drawing.Point(230, 299)
        Me.TextBox3.MaxLength = 5
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(58, 19)
        Me.TextBox3.TabIndex = 3
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.Location = New System.Drawing.Point(166, 299)
        Me.TextBox2.MaxLength = 5
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(58, 19)
        Me.TextBox2.TabIndex = 2
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(102, 299)
        Me.TextBox1.MaxLength = 5
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(58, 19)
        Me.TextBox1.TabIndex = 1
        '
        'tabIcons
        '
        Me.tabIcons.ImageStream = CType(resources.GetObject("tabIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.tabIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.tabIcons.Images.SetKeyName(0, "16x16-ipod.ico")
        Me.tabIcons.Images.SetKeyName(1, "16x16-MusicNote2.ico")
        Me.tabIcons.Images.SetKeyName(2, "16x16-playlist.ico")
        Me.tabIcons.Images.SetKeyName(3, "16x16-movie.ico")
        '
        'btn_Transfer
        '
        Me.btn_Transfer.FlatAppearance.BorderSize = 0
        Me.btn_Transfer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btn_Transfer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_Transfer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Transfer.Image = My.Resources.Resources.initiate_transfer_btn2_A
        Me.btn_Transfer.Location = New System.Drawing.Point(718, 1)
        Me.btn_Transfer.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Transfer.Name = "btn_Transfer"
        Me.btn_Transfer.Size = New System.Drawing.Size(53, 53)
        Me.btn_Transfer.TabIndex = 2
        Me.btn_Transfer.UseVisualStyleBackColor = True
        Me.btn_Transfer.Visible = False
        '
        'lbl_CheckedTracksInfo
        '
        Me.lbl_CheckedTracksInfo.Location = New System.Drawing.Point(477, 26)
        Me.lbl_CheckedTracksInfo.Name = "lbl_CheckedTracksInfo"
        Me.lbl_CheckedTracksInfo.Size = New System.Drawing.Size(252, 21)
        Me.lbl_CheckedTracksInfo.TabIndex = 17
        Me.lbl_CheckedTracksInfo.Text = "(Check the box to the left of a track)"
        Me.lbl_CheckedTracksInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_CheckedTracksInfo.Visible = False
        '
        'lbl_TracksChecked
        '
        Me.lbl_TracksChecked.AutoSize = True
        Me.lbl_TracksChecked.Location = New System.Drawing.Point(553, 14)
        Me.lbl_TracksChecked.Name = "lbl_TracksChecked"
        Me.lbl_TracksChecked.Size = New System.Drawing.Size(97, 13)
        Me.lbl_TracksChecked.TabIndex = 16
        Me.lbl_TracksChecked.Text = "Tracks to Transfer:"
        Me.lbl_TracksChecked.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(304, 16)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(3, 2, 2, 3)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(168, 20)
        Me.TextBox5.TabIndex = 10
        Me.TextBox5.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(233, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Playlist Title:"
        Me.Label6.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(12, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Pod to PC Status"
        '
        'imagelist_loadingImages
        '
        Me.imagelist_loadingImages.ImageStream = CType(resources.GetObject("imagelist_loadingImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imagelist_loadingImages.TransparentColor = System.Drawing.Color.Transparent
        Me.imagelist_loadingImages.Images.SetKeyName(0, "loadingIcon12.png")
        Me.imagelist_loadingImages.Images.SetKeyName(1, "loadingIcon1.png")
        Me.imagelist_loadingImages.Images.SetKeyName(2, "loadingIcon2.png")
        Me.imagelist_loadingImages.Images.SetKeyName(3, "loadingIcon3.png")
        Me.imagelist_loadingImages.Images.SetKeyName(4, "loadingIcon4.png")
        Me.imagelist_loadingImages.Images.SetKeyName(5, "loadingIcon5.png")
        Me.imagelist_loadingImages.Images.SetKeyName(6, "loadingIcon6.png")
        Me.imagelist_loadingImages.Images.SetKeyName(7, "loadingIcon7.png")
        Me.imagelist_loadingImages.Images.SetKeyName(8, "loadingIcon8.png")
        Me.imagelist_loadingImages.Images.SetKeyName(9, "loadingIcon9.png")
        Me.imagelist_loadingImages.Images.SetKeyName(10, "loadingIcon10.png")
        Me.imagelist_loadingImages.Images.SetKeyName(11, "loadingIcon11.png")
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.EditToolStripMenuItem, Me.HelpToolStripMenuItem1, Me.RegisterPodToPCToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TransferAllNewSongsToolStripMenuItem, Me.ExitToolStripMenuItem1})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem1.Text = "File"
        '
        'TransferAllNewSongsToolStripMenuItem
        '
        Me.TransferAllNewSongsToolStripMenuItem.Name = "TransferAllNewSongsToolStripMenuItem"
        Me.TransferAllNewSongsToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.TransferAllNewSongsToolStripMenuItem.Text = "Check All New Tracks"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(188, 22)
        Me.ExitToolStripMenuItem1.Text = "Exit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllToolStripMenuItem, Me.UncheckAllShownToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.TranslateToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.SelectAllToolStripMenuItem.Text = "Check All Shown"
        '
        'UncheckAllShownToolStripMenuItem
        '
        Me.UncheckAllShownToolStripMenuItem.Name = "UncheckAllShownToolStripMenuItem"
        Me.UncheckAllShownToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.UncheckAllShownToolStripMenuItem.Text = "Uncheck All Shown"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'TranslateToolStripMenuItem
        '
        Me.TranslateToolStripMenuItem.Name = "TranslateToolStripMenuItem"
        Me.TranslateToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.TranslateToolStripMenuItem.Text = "Language"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowEventLoggerToolStripMenuItem, Me.WelcomeScreenToolStripMenuItem, Me.QuickReferenceToolStripMenuItem, Me.SupportToolStripMenuItem, Me.AboutToolStripMenuItem1})
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem1.Text = "Help"
        '
        'ShowEventLoggerToolStripMenuItem
        '
        Me.ShowEventLoggerToolStripMenuItem.Name = "ShowEventLoggerToolStripMenuItem"
        Me.ShowEventLoggerToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ShowEventLoggerToolStripMenuItem.Text = "Show Event Logger"
        '
        'WelcomeScreenToolStripMenuItem
        '
        Me.WelcomeScreenToolStripMenuItem.Name = "WelcomeScreenToolStripMenuItem"
        Me.WelcomeScreenToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.WelcomeScreenToolStripMenuItem.Text = "Welcome Screen"
        '
        'QuickReferenceToolStripMenuItem
        '
        Me.QuickReferenceToolStripMenuItem.Name = "QuickReferenceToolStripMenuItem"
        Me.QuickReferenceToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.QuickReferenceToolStripMenuItem.Text = "Quick Reference"
        '
        'SupportToolStripMenuItem
        '
        Me.SupportToolStripMenuItem.Name = "SupportToolStripMenuItem"
        Me.SupportToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.SupportToolStripMenuItem.Text = "Support Website"
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(175, 22)
        Me.AboutToolStripMenuItem1.Text = "About"
        '
        'RegisterPodToPCToolStripMenuItem
        '
        Me.RegisterPodToPCToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GetRegistrationCodeToolStripMenuItem, Me.EnterRegistrationCodeToolStripMenuItem})
        Me.RegisterPodToPCToolStripMenuItem.Name = "RegisterPodToPCToolStripMenuItem"
        Me.RegisterPodToPCToolStripMenuItem.Size = New System.Drawing.Size(117, 20)
        Me.RegisterPodToPCToolStripMenuItem.Text = "Register Pod to PC"
        '
        'GetRegistrationCodeToolStripMenuItem
        '
        Me.GetRegistrationCodeToolStripMenuItem.Name = "GetRegistrationCodeToolStripMenuItem"
        Me.GetRegistrationCodeToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.GetRegistrationCodeToolStripMenuItem.Text = "Get Registration Code"
        '
        'EnterRegistrationCodeToolStripMenuItem
        '
        Me.EnterRegistrationCodeToolStripMenuItem.Name = "EnterRegistrationCodeToolStripMenuItem"
        Me.EnterRegistrationCodeToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.EnterRegistrationCodeToolStripMenuItem.Text = "Enter Registration Code"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TransferCheckedToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'TransferCheckedToolStripMenuItem
        '
        Me.TransferCheckedToolStripMenuItem.Name = "TransferCheckedToolStripMenuItem"
        Me.TransferCheckedToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.TransferCheckedToolStripMenuItem.Text = "Transfer Checked Tracks"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'IPodControlsToolStripMenuItem
        '
        Me.IPodControlsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FindAndScanIPodToolStripMenuItem, Me.ReadITunesDBToolStripMenuItem, Me.ShowPlaylistsToolStripMenuItem, Me.ShowSongsToolStripMenuItem})
        Me.IPodControlsToolStripMenuItem.Name = "IPodControlsToolStripMenuItem"
        Me.IPodControlsToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.IPodControlsToolStripMenuItem.Text = "iPod"
        '
        'FindAndScanIPodToolStripMenuItem
        '
        Me.FindAndScanIPodToolStripMenuItem.Name = "FindAndScanIPodToolStripMenuItem"
        Me.FindAndScanIPodToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.FindAndScanIPodToolStripMenuItem.Text = "Find and Scan iPod"
        '
        'ReadITunesDBToolStripMenuItem
        '
        Me.ReadITunesDBToolStripMenuItem.Name = "ReadITunesDBToolStripMenuItem"
        Me.ReadITunesDBToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ReadITunesDBToolStripMenuItem.Text = "Read iTunesDB"
        '
        'ShowPlaylistsToolStripMenuItem
        '
        Me.ShowPlaylistsToolStripMenuItem.Name = "ShowPlaylistsToolStripMenuItem"
        Me.ShowPlaylistsToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ShowPlaylistsToolStripMenuItem.Text = "Show Playlists"
        '
        'ShowSongsToolStripMenuItem
        '
        Me.ShowSongsToolStripMenuItem.Name = "ShowSongsToolStripMenuItem"
        Me.ShowSongsToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ShowSongsToolStripMenuItem.Text = "Show Songs"
        '
        'ITunesControlsToolStripMenuItem
        '
        Me.ITunesControlsToolStripMenuItem.Name = "ITunesControlsToolStripMenuItem"
        Me.ITunesControlsToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.ITunesControlsToolStripMenuItem.Text = "iTunes"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'col_Name
        '
        Me.col_Name.DisplayIndex = 0
        Me.col_Name.Text = "Name"
        Me.col_Name.Width = 217
        '
        'col_Artist
        '
        Me.col_Artist.DisplayIndex = 1
        Me.col_Artist.Text = "Artist"
        Me.col_Artist.Width = 75
        '
        'col_Time
        '
        Me.col_Time.DisplayIndex = 2
        Me.col_Time.Text = "Time"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "#"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "mh"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "mhod#"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Misc."
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Info"
        Me.ColumnHeader5.Width = 300
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'timer_SearchText
        '
        Me.timer_SearchText.Interval = 50
        '
        'timer_LoadingIcon
        '
        Me.timer_LoadingIcon.Interval = 130
        '
        'timer_iPodConnectCheck
        '
        Me.timer_iPodConnectCheck.Interval = 1000
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Select the folder destination for your transfered music and videos.  (If iTunes a" & _
            "utomatically manages your file locations, these files may be moved by iTunes afte" & _
            "r transfer)."
        '
        'ofd_FindiTunesLibXML
        '
        Me.ofd_FindiTunesLibXML.Filter = "XML files|*.xml|All files|*.*"
        Me.ofd_FindiTunesLibXML.Title = "Select iTunes Music Library XML file"
        '
        'PodRip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(650, 500)
        Me.Name = "PodRip"
        Me.Text = "Pod to PC"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.ResumeLayout(False)
        Me.panel_SearchTextBar.ResumeLayout(False)
        Me.panel_SearchTextBar.PerformLayout()
        Me.PreviewPanel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.qtPlugin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tab_Summary.ResumeLayout(False)
        Me.SplitContainer5.Panel1.ResumeLayout(False)
        Me.SplitContainer5.Panel2.ResumeLayout(False)
        Me.SplitContainer5.Panel2.PerformLayout()
        Me.SplitContainer5.ResumeLayout(False)
        Me.SplitContainer7.Panel1.ResumeLayout(False)
        Me.SplitContainer7.Panel2.ResumeLayout(False)
        Me.SplitContainer7.Panel2.PerformLayout()
        Me.SplitContainer7.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_ipodRedCapBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_iPodCapBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_HardDiskCapBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_Songs.ResumeLayout(False)
        Me.SplitContainer8.Panel1.ResumeLayout(False)
        Me.SplitContainer8.Panel1.PerformLayout()
        Me.SplitContainer8.Panel2.ResumeLayout(False)
        Me.SplitContainer8.ResumeLayout(False)
        Me.SplitContainer9.Panel1.ResumeLayout(False)
        Me.SplitContainer9.Panel2.ResumeLayout(False)
        Me.SplitContainer9.Panel2.PerformLayout()
        Me.SplitContainer9.ResumeLayout(False)
        Me.ListView2RightClickMenu.ResumeLayout(False)
        Me.tab_Playlists.ResumeLayout(False)
        Me.tab_Playlists.PerformLayout()
        Me.tab_VideoPreview.ResumeLayout(False)
        Me.SplitContainer10.Panel1.ResumeLayout(False)
        Me.SplitContainer10.Panel2.ResumeLayout(False)
        Me.SplitContainer10.Panel2.PerformLayout()
        Me.SplitContainer10.ResumeLayout(False)
        Me.panel_qtVideoPanel.ResumeLayout(False)
        CType(Me.QTPlugin3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_About.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tab_Songs As System.Windows.Forms.TabPage
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents col_Name As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Artist As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Time As System.Windows.Forms.ColumnHeader
    Friend WithEvents btn_NextTrack As System.Windows.Forms.Button
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents btn_PreviousTrack As System.Windows.Forms.Button
    Friend WithEvents btn_PlayPause As System.Windows.Forms.Button
    Friend WithEvents PreviewPanel As System.Windows.Forms.Panel
    Friend WithEvents lbl_CurrentArtist As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents columnName As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnArtist As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents IPodControlsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindAndScanIPodToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITunesControlsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadITunesDBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowPlaylistsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferCheckedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowSongsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tab_Playlists As System.Windows.Forms.TabPage
    Friend WithEvents tab_Summary As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer5 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer7 As System.Windows.Forms.SplitContainer
    Friend WithEvents lbl_VideoFiles As System.Windows.Forms.Label
    Friend WithEvents lbl_Music As System.Windows.Forms.Label
    Friend WithEvents lbl_TrackCount As System.Windows.Forms.Label
    Friend WithEvents lbl_Capacity As System.Windows.Forms.Label
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents songListIcons As System.Windows.Forms.ImageList
    Friend WithEvents playlistIcons As System.Windows.Forms.ImageList
    Friend WithEvents col_FileType As System.Windows.Forms.ColumnHeader
    Friend WithEvents btn_Transfer As System.Windows.Forms.Button
    Friend WithEvents lbl_iPodName As System.Windows.Forms.Label
    Friend WithEvents lbl_iPodAndiTunes As System.Windows.Forms.Label
    Friend WithEvents lbl_iPod_Only As System.Windows.Forms.Label
    Friend WithEvents lbl_totalTrackCount As System.Windows.Forms.Label
    Friend WithEvents lbl_ipodCapacity As System.Windows.Forms.Label
    Friend WithEvents pic_iPodCapBar As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_iPodCapBar As System.Windows.Forms.Label
    Friend WithEvents lbl_diskCapacityBars As System.Windows.Forms.Label
    Friend WithEvents pic_HardDiskCapBar As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_HardDiskCap As System.Windows.Forms.Label
    Friend WithEvents lbl_Used As System.Windows.Forms.Label
    Friend WithEvents lbl_HardDiskCapFree As System.Windows.Forms.Label
    Friend WithEvents lbl_HardDiskCapUsedNum As System.Windows.Forms.Label
    Friend WithEvents lbl_iPodCapFreeNum As System.Windows.Forms.Label
    Friend WithEvents lbl_iPodCapUsedNum As System.Windows.Forms.Label
    Friend WithEvents lbl_Free As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents FileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferAllNewSongsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_AutoTransfer As System.Windows.Forms.Button
    Friend WithEvents SplitContainer8 As System.Windows.Forms.SplitContainer
    Friend WithEvents lbl_PlaylistName As System.Windows.Forms.Label
    Friend WithEvents list_iPodPlaylists As System.Windows.Forms.ListView
    Friend WithEvents lbl_search As System.Windows.Forms.Label
    Friend WithEvents tbox_Search As System.Windows.Forms.TextBox
    Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents checkBox_Unprotected As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents checkBox_inItunes As System.Windows.Forms.CheckBox
    Friend WithEvents checkBox_Protected As System.Windows.Forms.CheckBox
    Friend WithEvents checkBox_Transfered As System.Windows.Forms.CheckBox
    Friend WithEvents checkBox_Video As System.Windows.Forms.CheckBox
    Friend WithEvents checkBox_Music As System.Windows.Forms.CheckBox
    Friend WithEvents col_PlaylistName As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_TracksOnPC As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_PlaylistTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_PlaylistSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents tabIcons As System.Windows.Forms.ImageList
    Friend WithEvents lbl_podAndTunesVideos As System.Windows.Forms.Label
    Friend WithEvents lbl_podAndTunesMusic As System.Windows.Forms.Label
    Friend WithEvents lbl_podOnlyVideo As System.Windows.Forms.Label
    Friend WithEvents lbl_podOnlyMusic As System.Windows.Forms.Label
    Friend WithEvents lbl_iPod_Playlists As System.Windows.Forms.Label
    Friend WithEvents lbl_Playlists As System.Windows.Forms.Label
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbl_tracksTimeSize As System.Windows.Forms.Label
    Friend WithEvents pic_ipodRedCapBar As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_CurrentSong As System.Windows.Forms.Label
    Friend WithEvents SplitContainer9 As System.Windows.Forms.SplitContainer
    Friend WithEvents checkBox_checkAll As System.Windows.Forms.CheckBox
    Friend WithEvents checkBox_AllPlaylists As System.Windows.Forms.CheckBox
    Friend WithEvents tab_VideoPreview As System.Windows.Forms.TabPage
    Friend WithEvents lbl_availableVideos As System.Windows.Forms.Label
    Friend WithEvents timer_SearchText As System.Windows.Forms.Timer
    Friend WithEvents col_Genre As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Stars As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Size As System.Windows.Forms.ColumnHeader
    Friend WithEvents listView_VideoPreview As System.Windows.Forms.ListView
    Friend WithEvents col_VideoNum As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_VideoName As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_VideoArtist As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_VideoTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_VideoSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_PlayCount As System.Windows.Forms.ColumnHeader
    Friend WithEvents panel_SearchTextBar As System.Windows.Forms.Panel
    Friend WithEvents imagelist_loadingImages As System.Windows.Forms.ImageList
    Friend WithEvents timer_LoadingIcon As System.Windows.Forms.Timer
    Friend WithEvents timer_iPodConnectCheck As System.Windows.Forms.Timer
    Friend WithEvents tab_About As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents col_hiddenNum As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_hiddenSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_hiddenTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_ItemNum As System.Windows.Forms.ColumnHeader
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl_regKeyError As System.Windows.Forms.Label

End Class
