''' <summary>
''' Progress window of a transfer. Closing it disposes it, so each transfer gets a fresh default
''' instance.
''' </summary>
Public Class DLG_TransferStatus

    ''' <summary>
    ''' Shared because the copy runs on a worker thread, and a default instance used from that
    ''' thread is a different form from the one shown here.
    ''' </summary>
    Public Shared transferIsCancelled As Boolean = False

    ''' <summary>
    ''' A cancel belongs to one transfer: device copies made later (connect, preview) read the flag too.
    ''' </summary>
    Private Sub DLG_TransferStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load, Me.FormClosed
        transferIsCancelled = False
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        ' The copy loop reads the flag between tracks, so the track in progress still finishes.
        transferIsCancelled = True
        Me.lbl_nowTransferring.Text = "Cancelling..."
    End Sub

End Class
