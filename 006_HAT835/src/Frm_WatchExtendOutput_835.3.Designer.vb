Partial Class Frm_WatchExtendOutput_835
    Inherits System.Windows.Forms.Form

End Class
