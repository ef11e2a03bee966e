Partial Class Frm_WatchExtendInput1_3
    Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "

    '注意: 以下过程是 Windows 窗体设计器所必需的
#End Region
End Class
