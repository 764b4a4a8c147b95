<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DLG_Prefs
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt_iTunesLibXML = New System.Windows.Forms.TextBox
        Me.btn_browseLibXML = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_destination = New System.Windows.Forms.TextBox
        Me.btn_browseDestination = New System.Windows.Forms.Button
        Me.lbl_restoreDefault = New System.Windows.Forms.Label
        Me.txt_playlistImports = New System.Windows.Forms.TextBox
        Me.btn_browsePlaylistImports = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rb_subArtistAlbum = New System.Windows.Forms.RadioButton
        Me.rb_subArtist = New System.Windows.Forms.RadioButton
        Me.rb_subGenreArtist = New System.Windows.Forms.RadioButton
        Me.rb_subNone = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rb_nameNumberTitle = New System.Windows.Forms.RadioButton
        Me.rb_nameTitle = New System.Windows.Forms.RadioButton
        Me.rb_nameArtistTitle = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(246, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Your iTunes Music Library Database File location:"
        '
        'txt_iTunesLibXML
        '
        Me.txt_iTunesLibXML.Location = New System.Drawing.Point(15, 25)
        Me.txt_iTunesLibXML.Name = "txt_iTunesLibXML"
        Me.txt_iTunesLibXML.Size = New System.Drawing.Size(360, 20)
        Me.txt_iTunesLibXML.TabIndex = 1
        '
        'btn_browseLibXML
        '
        Me.btn_browseLibXML.Location = New System.Drawing.Point(381, 23)
        Me.btn_browseLibXML.Name = "btn_browseLibXML"
        Me.btn_browseLibXML.Size = New System.Drawing.Size(75, 23)
        Me.btn_browseLibXML.TabIndex = 2
        Me.btn_browseLibXML.Text = "Browse..."
        Me.btn_browseLibXML.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(203, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Destination folder for transferred tracks:"
        '
        'txt_destination
        '
        Me.txt_destination.Location = New System.Drawing.Point(15, 70)
        Me.txt_destination.Name = "txt_destination"
        Me.txt_destination.Size = New System.Drawing.Size(360, 20)
        Me.txt_destination.TabIndex = 4
        '
        'btn_browseDestination
        '
        Me.btn_browseDestination.Location = New System.Drawing.Point(381, 68)
        Me.btn_browseDestination.Name = "btn_browseDestination"
        Me.btn_browseDestination.Size = New System.Drawing.Size(75, 23)
        Me.btn_browseDestination.TabIndex = 5
        Me.btn_browseDestination.Text = "Browse..."
        Me.btn_browseDestination.UseVisualStyleBackColor = True
        '
        'lbl_restoreDefault
        '
        Me.lbl_restoreDefault.AutoSize = True
        Me.lbl_restoreDefault.Location = New System.Drawing.Point(12, 99)
        Me.lbl_restoreDefault.Name = "lbl_restoreDefault"
        Me.lbl_restoreDefault.Size = New System.Drawing.Size(232, 13)
        Me.lbl_restoreDefault.TabIndex = 6
        Me.lbl_restoreDefault.Text = "Save directory for iTunes Playlist Import Files:"
        '
        'txt_playlistImports
        '
        Me.txt_playlistImports.Location = New System.Drawing.Point(15, 115)
        Me.txt_playlistImports.Name = "txt_playlistImports"
        Me.txt_playlistImports.Size = New System.Drawing.Size(360, 20)
        Me.txt_playlistImports.TabIndex = 7
        '
        'btn_browsePlaylistImports
        '
        Me.btn_browsePlaylistImports.Location = New System.Drawing.Point(381, 113)
        Me.btn_browsePlaylistImports.Name = "btn_browsePlaylistImports"
        Me.btn_browsePlaylistImports.Size = New System.Drawing.Size(75, 23)
        Me.btn_browsePlaylistImports.TabIndex = 8
        Me.btn_browsePlaylistImports.Text = "Browse..."
        Me.btn_browsePlaylistImports.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb_subNone)
        Me.GroupBox1.Controls.Add(Me.rb_subGenreArtist)
        Me.GroupBox1.Controls.Add(Me.rb_subArtist)
        Me.GroupBox1.Controls.Add(Me.rb_subArtistAlbum)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 145)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(215, 120)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Destination sub-folder for transfers:"
        '
        'rb_subArtistAlbum
        '
        Me.rb_subArtistAlbum.AutoSize = True
        Me.rb_subArtistAlbum.Location = New System.Drawing.Point(10, 20)
        Me.rb_subArtistAlbum.Name = "rb_subArtistAlbum"
        Me.rb_subArtistAlbum.Size = New System.Drawing.Size(87, 17)
        Me.rb_subArtistAlbum.TabIndex = 0
        Me.rb_subArtistAlbum.TabStop = True
        Me.rb_subArtistAlbum.Text = "Artist\Album"
        Me.rb_subArtistAlbum.UseVisualStyleBackColor = True
        '
        'rb_subArtist
        '
        Me.rb_subArtist.AutoSize = True
        Me.rb_subArtist.Location = New System.Drawing.Point(10, 43)
        Me.rb_subArtist.Name = "rb_subArtist"
        Me.rb_subArtist.Size = New System.Drawing.Size(48, 17)
        Me.rb_subArtist.TabIndex = 1
        Me.rb_subArtist.Text = "Artist"
        Me.rb_subArtist.UseVisualStyleBackColor = True
        '
        'rb_subGenreArtist
        '
        Me.rb_subGenreArtist.AutoSize = True
        Me.rb_subGenreArtist.Location = New System.Drawing.Point(10, 66)
        Me.rb_subGenreArtist.Name = "rb_subGenreArtist"
        Me.rb_subGenreArtist.Size = New System.Drawing.Size(85, 17)
        Me.rb_subGenreArtist.TabIndex = 2
        Me.rb_subGenreArtist.Text = "Genre\Artist"
        Me.rb_subGenreArtist.UseVisualStyleBackColor = True
        '
        'rb_subNone
        '
        Me.rb_subNone.AutoSize = True
        Me.rb_subNone.Location = New System.Drawing.Point(10, 89)
        Me.rb_subNone.Name = "rb_subNone"
        Me.rb_subNone.Size = New System.Drawing.Size(51, 17)
        Me.rb_subNone.TabIndex = 3
        Me.rb_subNone.Text = "None"
        Me.rb_subNone.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rb_nameArtistTitle)
        Me.GroupBox2.Controls.Add(Me.rb_nameTitle)
        Me.GroupBox2.Controls.Add(Me.rb_nameNumberTitle)
        Me.GroupBox2.Location = New System.Drawing.Point(241, 145)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(215, 120)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "File name for transferred tracks:"
        '
        'rb_nameNumberTitle
        '
        Me.rb_nameNumberTitle.AutoSize = True
        Me.rb_nameNumberTitle.Location = New System.Drawing.Point(10, 20)
        Me.rb_nameNumberTitle.Name = "rb_nameNumberTitle"
        Me.rb_nameNumberTitle.Size = New System.Drawing.Size(112, 17)
        Me.rb_nameNumberTitle.TabIndex = 0
        Me.rb_nameNumberTitle.TabStop = True
        Me.rb_nameNumberTitle.Text = "Track # and Title"
        Me.rb_nameNumberTitle.UseVisualStyleBackColor = True
        '
        'rb_nameTitle
        '
        Me.rb_nameTitle.AutoSize = True
        Me.rb_nameTitle.Location = New System.Drawing.Point(10, 43)
        Me.rb_nameTitle.Name = "rb_nameTitle"
        Me.rb_nameTitle.Size = New System.Drawing.Size(45, 17)
        Me.rb_nameTitle.TabIndex = 1
        Me.rb_nameTitle.Text = "Title"
        Me.rb_nameTitle.UseVisualStyleBackColor = True
        '
        'rb_nameArtistTitle
        '
        Me.rb_nameArtistTitle.AutoSize = True
        Me.rb_nameArtistTitle.Location = New System.Drawing.Point(10, 66)
        Me.rb_nameArtistTitle.Name = "rb_nameArtistTitle"
        Me.rb_nameArtistTitle.Size = New System.Drawing.Size(87, 17)
        Me.rb_nameArtistTitle.TabIndex = 2
        Me.rb_nameArtistTitle.Text = "Artist - Title"
        Me.rb_nameArtistTitle.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 280)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(262, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Values are reset to default when Pod to PC is closed."
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(300, 275)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 12
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(381, 275)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 13
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Choose the folder for iTunes playlist import files."
        '
        'DLG_Prefs
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(468, 310)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_browsePlaylistImports)
        Me.Controls.Add(Me.txt_playlistImports)
        Me.Controls.Add(Me.lbl_restoreDefault)
        Me.Controls.Add(Me.btn_browseDestination)
        Me.Controls.Add(Me.txt_destination)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn_browseLibXML)
        Me.Controls.Add(Me.txt_iTunesLibXML)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DLG_Prefs"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preferences - Pod to PC"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_iTunesLibXML As System.Windows.Forms.TextBox
    Friend WithEvents btn_browseLibXML As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_destination As System.Windows.Forms.TextBox
    Friend WithEvents btn_browseDestination As System.Windows.Forms.Button
    Friend WithEvents lbl_restoreDefault As System.Windows.Forms.Label
    Friend WithEvents txt_playlistImports As System.Windows.Forms.TextBox
    Friend WithEvents btn_browsePlaylistImports As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_subArtistAlbum As System.Windows.Forms.RadioButton
    Friend WithEvents rb_subArtist As System.Windows.Forms.RadioButton
    Friend WithEvents rb_subGenreArtist As System.Windows.Forms.RadioButton
    Friend WithEvents rb_subNone As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_nameNumberTitle As System.Windows.Forms.RadioButton
    Friend WithEvents rb_nameTitle As System.Windows.Forms.RadioButton
    Friend WithEvents rb_nameArtistTitle As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

End Class
