''' <summary>
''' Retry returns DialogResult.Retry and Skip returns DialogResult.Cancel, through the buttons'
''' DialogResult properties.
''' </summary>
Public Class DLG_iPodSourceLost

End Class
