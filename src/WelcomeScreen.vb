''' <summary>
''' Modal dialog that stores OK or Cancel in DialogResult before closing, so its caller can read the
''' choice; it can also open DLG_Prefs modally or pass a support page to PodRip.launchWebsite.
''' </summary>
Public Class WelcomeScreen

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' DialogResult is set before Close so it is already in place when the caller's ShowDialog
        ' returns.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DLG_Prefs.ShowDialog()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        PodRip.launchWebsite("http://support.apple.com/kb/HT1363")
    End Sub

End Class
