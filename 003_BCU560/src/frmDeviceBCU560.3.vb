Imports PrideToInterfaces
Partial Public Class frmDeviceBCU560
    Inherits System.Windows.Forms.Form


End Class
