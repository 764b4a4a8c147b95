Public NotInheritable Class SplashScreen1

    Public splashText As String = ""

    Private Event splashTextUpdated()
    Sub SplashScreenTextUpdate(ByVal thisSplashText As String)
        splashText = thisSplashText
        RaiseEvent splashTextUpdated()

    End Sub

    Private Sub showSplashText() Handles Me.splashTextUpdated
        If lbl_SplashLoadingItem.InvokeRequired Then

            ' Re-runs itself on the form's thread so a loader thread can update the label.
            Me.Invoke(New ChangeLoadingNowLabel(AddressOf showSplashText))

        Else
            lbl_SplashLoadingItem.Text = splashText
            ' Refresh repaints at once, so the new text appears even while startup work keeps the
            ' form busy.
            lbl_SplashLoadingItem.Refresh()
        End If
    End Sub

    Private processDraw As Boolean = True

    Private Sub SplashScreen1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim splashVersion As Double
        splashVersion = My.Application.Info.Version.Major + (My.Application.Info.Version.Minor / 10) + (My.Application.Info.Version.Build / 100) + (My.Application.Info.Version.Revision / 1000)
        Version.Text = "Version " & splashVersion
        Copyright.Text = My.Application.Info.Copyright
    End Sub

    Private Delegate Sub ChangeLoadingNowLabel()

End Class
