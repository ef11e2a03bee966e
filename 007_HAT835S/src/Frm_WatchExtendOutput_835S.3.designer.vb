Partial Class Frm_WatchExtendOutput_835S
    Inherits System.Windows.Forms.Form

End Class
