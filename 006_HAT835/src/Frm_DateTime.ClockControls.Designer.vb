Partial Class Frm_DateTime
    Inherits System.Windows.Forms.Form

    Public WithEvents Groupbox11 As System.Windows.Forms.GroupBox
    Public WithEvents Groupbox12 As System.Windows.Forms.GroupBox
    Public WithEvents TimeSet_Command As System.Windows.Forms.Button
    Public WithEvents LblC_11 As System.Windows.Forms.Label
    Public WithEvents LblC_12 As System.Windows.Forms.Label
    Public WithEvents _Frame2_89 As System.Windows.Forms.GroupBox
    Public WithEvents PCTime_Command As System.Windows.Forms.Button
    Public WithEvents Groupbox13 As System.Windows.Forms.GroupBox
    Public WithEvents LblC_13 As System.Windows.Forms.Label
    Public WithEvents LblV_11 As System.Windows.Forms.Label
    Public WithEvents LblC_14 As System.Windows.Forms.Label
    Public WithEvents LblV_12 As System.Windows.Forms.Label
    Public WithEvents Button_1 As System.Windows.Forms.Button
    Public WithEvents Button_2 As System.Windows.Forms.Button
    Public WithEvents Button_3 As System.Windows.Forms.Button
    Public WithEvents Button_4 As System.Windows.Forms.Button
    Public WithEvents Button_5 As System.Windows.Forms.Button
    Public WithEvents Button_6 As System.Windows.Forms.Button
    Public WithEvents Button_7 As System.Windows.Forms.Button
End Class
