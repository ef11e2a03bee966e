Option Explicit On
Partial Class Frm_DateTime
    Inherits System.Windows.Forms.Form

    Public WithEvents Button_8 As System.Windows.Forms.Button
    Public WithEvents Button_9 As System.Windows.Forms.Button
    Public WithEvents Button_10 As System.Windows.Forms.Button
    Public WithEvents Button_11 As System.Windows.Forms.Button
    Public WithEvents Button_12 As System.Windows.Forms.Button
    Public WithEvents Button_13 As System.Windows.Forms.Button
    Public WithEvents Button_14 As System.Windows.Forms.Button
    Public WithEvents Button_15 As System.Windows.Forms.Button
    Public WithEvents Button3 As System.Windows.Forms.Button
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Button1 As System.Windows.Forms.Button
End Class
