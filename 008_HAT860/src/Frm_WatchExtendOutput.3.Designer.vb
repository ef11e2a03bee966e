Partial Class Frm_WatchExtendOutput
    Inherits System.Windows.Forms.Form

End Class
