Partial Public Class frm_Adjust
    Inherits System.Windows.Forms.Form

End Class
