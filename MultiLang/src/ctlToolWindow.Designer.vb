Option Strict Off
Option Explicit On

Partial Class ctlToolWindow
	Inherits System.Windows.Forms.UserControl
	
	Friend WithEvents TT As System.Windows.Forms.ToolTip
    Friend WithEvents tbAllNeutral As System.Windows.Forms.ToolBarButton
    Friend WithEvents ActionTimer As System.Windows.Forms.Timer
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents tbPlusMinus As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbProjectProperties As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbToolsMenu As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbHelpMenu As System.Windows.Forms.ToolBarButton
End Class
