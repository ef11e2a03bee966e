Partial Class Frm_WatchExtendInput4_6
    Inherits System.Windows.Forms.Form

End Class
