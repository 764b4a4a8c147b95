''' <summary>
''' Keeps every event written since start-up and shows them in a window that hides instead of
''' closing, so the one instance in GlobalVars can be shown again.
''' </summary>
Public Class EventLoggerClass

    Private eventLog As New System.Text.StringBuilder
    Private eventLogLock As New Object
    ' Only touched on the window's thread: how much of eventLog TextBox1 already shows.
    Private shownLength As Integer = 0

    Private Delegate Sub showNewEventsDel()

    ''' <summary>
    ''' Safe to call from any thread, and before the window has ever been shown.
    ''' </summary>
    Public Sub WriteEvent(ByVal eventText As String)
        SyncLock Me.eventLogLock
            Me.eventLog.Append(Now.ToString & " - " & eventText & vbCrLf)
        End SyncLock
        ' Without a handle there is nothing to update yet; Load shows the whole log.
        If Me.IsHandleCreated Then
            If Me.InvokeRequired Then
                Me.BeginInvoke(New showNewEventsDel(AddressOf showNewEvents))
            Else
                Me.showNewEvents()
            End If
        End If
    End Sub

    Private Sub showNewEvents()
        SyncLock Me.eventLogLock
            Me.TextBox1.AppendText(Me.eventLog.ToString(Me.shownLength, Me.eventLog.Length - Me.shownLength))
            Me.shownLength = Me.eventLog.Length
        End SyncLock
    End Sub

    Private Sub EventLoggerClass_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.showNewEvents()
    End Sub

    Private Sub EventLoggerClass_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = True
        Me.Hide()
    End Sub

End Class
