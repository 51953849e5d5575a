Partial Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form

End Class
