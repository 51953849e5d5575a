Partial Class frmDeviceUVC
    Inherits System.Windows.Forms.Form

End Class
