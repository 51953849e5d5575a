Partial Class frmDeviceBCU500
	Inherits System.Windows.Forms.Form

    Friend WithEvents Debug As System.Windows.Forms.TabPage

	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Statistics As System.Windows.Forms.TabPage
	Friend WithEvents Parameters As System.Windows.Forms.TabPage
	Friend WithEvents ProcessValues As System.Windows.Forms.TabPage
    Friend WithEvents TC As System.Windows.Forms.TabControl
    Friend WithEvents TCParameter As System.Windows.Forms.TabControl
	Friend WithEvents TbPgLimits As System.Windows.Forms.TabPage
    Friend WithEvents TbPgBrenner As System.Windows.Forms.TabPage
    Friend WithEvents TbPgAir As System.Windows.Forms.TabPage
    Friend WithEvents TbPgTC As System.Windows.Forms.TabPage
End Class
