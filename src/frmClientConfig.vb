''' <summary>
''' Opened by the hidden Tools > Config Files menu item.
''' </summary>
Public Class frmClientConfig
    Inherits System.Windows.Forms.Form

End Class
