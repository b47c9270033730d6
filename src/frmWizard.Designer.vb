Partial Class frmWizard
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblDHCPconfig As System.Windows.Forms.Label
    Friend WithEvents chkCheckForUpdates As System.Windows.Forms.CheckBox
End Class
