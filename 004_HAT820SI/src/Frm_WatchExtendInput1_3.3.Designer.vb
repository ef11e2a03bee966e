Partial Class Frm_WatchExtendInput1_3
    Inherits System.Windows.Forms.Form

End Class
