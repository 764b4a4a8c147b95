''' <summary>
''' Shown by GlobalVars.loadItunes each time the iTunes COM object cannot be created. Try Again lets
''' the loop try once more; Exit is the only way out of that loop without iTunes.
''' </summary>
Public Class DLG_iTunesLaunchFailure

    Private Sub btn_TryAgain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_TryAgain.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        End
    End Sub

End Class
