''' <summary>Only used as the type of an unused field in PodRip.</summary>
Public Class NewerVersionAvailableOnline
    Inherits System.Windows.Forms.Form
End Class
