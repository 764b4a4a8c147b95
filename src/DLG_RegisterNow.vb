''' <summary>
''' Tells an unregistered user what the unregistered copy may do. It has no control box, so
''' btn_Close is the way to dismiss it.
''' </summary>
Public Class DLG_RegisterNow

    Private secondsLeft As Integer

    ''' <summary>
    ''' Shows the form with btn_Close disabled for five seconds, counting down on the button.
    ''' </summary>
    Public Sub showWithTimer()
        Me.secondsLeft = 5
        Me.btn_Close.Enabled = False
        Me.btn_Close.Text = "Close (" & Me.secondsLeft & ")"
        Me.Timer1.Start()
        Me.Show()
    End Sub

    Public Sub showWithoutTimer()
        Me.Timer1.Stop()
        Me.btn_Close.Text = "Close"
        Me.btn_Close.Enabled = True
        Me.Show()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.secondsLeft -= 1
        If Me.secondsLeft > 0 Then
            Me.btn_Close.Text = "Close (" & Me.secondsLeft & ")"
        Else
            Me.Timer1.Stop()
            Me.btn_Close.Text = "Close"
            Me.btn_Close.Enabled = True
        End If
    End Sub

    Private Sub btn_BuyNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_BuyNow.Click
        PodRip.launchWebsite("http://www.vendor-site.example/store.html")
    End Sub

    Private Sub btn_EnterKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_EnterKey.Click
        ' The key is entered on the main window's About tab.
        PodRip.TabControl1.SelectTab(PodRip.tab_About)
        Me.Close()
    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

End Class
