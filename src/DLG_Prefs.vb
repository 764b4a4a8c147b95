''' <summary>
''' Edits the transfer preferences; OK applies them, so the next transfer uses them.
''' </summary>
Public Class DLG_Prefs

    ''' <summary>
    ''' The choices of GroupBox1 and GroupBox2 in the tokens TransferSongs fills in (%a artist, %b
    ''' album, %g genre, %n track number, %t title); subFolderInt and saveFileNameInt count from 1.
    ''' </summary>
    Private ReadOnly subFolderPatterns As String() = {"%a\%b", "%a", "%g\%a", ""}
    Private ReadOnly fileNamePatterns As String() = {"%n %t", "%t", "%a - %t"}

    Private Function subFolderButtons() As RadioButton()
        Return New RadioButton() {Me.rb_subArtistAlbum, Me.rb_subArtist, Me.rb_subGenreArtist, Me.rb_subNone}
    End Function

    Private Function fileNameButtons() As RadioButton()
        Return New RadioButton() {Me.rb_nameNumberTitle, Me.rb_nameTitle, Me.rb_nameArtistTitle}
    End Function

    Private Sub DLG_Prefs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txt_iTunesLibXML.Text = My.Settings.iTunesMusicLibraryXMLpath
        Me.txt_destination.Text = My.Settings.destinationSavePath
        Me.txt_playlistImports.Text = saveDirectoryForPlaylistImports
        subFolderButtons()(subFolderInt - 1).Checked = True
        fileNameButtons()(saveFileNameInt - 1).Checked = True
    End Sub

    Private Sub btn_browseLibXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_browseLibXML.Click
        If PodRip.ofd_FindiTunesLibXML.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txt_iTunesLibXML.Text = PodRip.ofd_FindiTunesLibXML.FileName
        End If
    End Sub

    Private Sub btn_browseDestination_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_browseDestination.Click
        If PodRip.FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txt_destination.Text = PodRip.FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub btn_browsePlaylistImports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_browsePlaylistImports.Click
        If Me.FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txt_playlistImports.Text = Me.FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        My.Settings.iTunesMusicLibraryXMLpath = Me.txt_iTunesLibXML.Text
        My.Settings.destinationSavePath = Me.txt_destination.Text
        saveDirectoryForPlaylistImports = Me.txt_playlistImports.Text
        subFolderInt = Array.FindIndex(subFolderButtons(), Function(b) b.Checked) + 1
        saveFileNameInt = Array.FindIndex(fileNameButtons(), Function(b) b.Checked) + 1
        ' "%a\%b" and "%n %t" give "%a\%b\%n %t"; with no sub-folder only the file name is left.
        If subFolderPatterns(subFolderInt - 1) = "" Then
            My.Settings.fileSaveStructure = fileNamePatterns(saveFileNameInt - 1)
        Else
            My.Settings.fileSaveStructure = subFolderPatterns(subFolderInt - 1) & "\" & fileNamePatterns(saveFileNameInt - 1)
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
