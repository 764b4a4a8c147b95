''' <summary>
''' Asks for the destination folder when My.Settings.destinationSavePath is empty. Only Choose
''' Folder sets it; Cancel leaves it empty.
''' </summary>
Public Class DLG_ValidateTargetFolder

    Private Sub btn_ChooseFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ChooseFolder.Click
        If Me.FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            My.Settings.destinationSavePath = Me.FolderBrowserDialog1.SelectedPath
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
