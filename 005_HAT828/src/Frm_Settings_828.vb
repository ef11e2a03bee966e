' HAT828 参数设置窗口：每个参数一行 EditConfig_（Frm_ConfigRows），范围按树的分组与 Initvalue_828 的参数组
' 参数组 2000 交流（0-5 延时，9-19 电压，20-29 频率，33-34 瞬时欠压），2200 开关，2400 发电机，
' 2600 检测，2800 扩展柴油机，3000 输入口，3200 输出口，3400 模块（5-13 通信）

''' <summary>交流设置-选项：参数组 2000 全部</summary>
Public Class Frm_GenAC_Option : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2000, 0, 43)
    End Sub
End Class

''' <summary>交流设置-延时：参数组 2000 的 0-5</summary>
Public Class Frm_Delay : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2000, 0, 6)
    End Sub
End Class

''' <summary>交流设置-频率：参数组 2000 的 20-29</summary>
Public Class Frm_GenAC_Frequency : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2000, 20, 10)
    End Sub
End Class

''' <summary>开关设置：参数组 2200 的 0-12</summary>
Public Class Frm_ATS : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2200, 0, 13)
    End Sub
End Class

''' <summary>开关设置-同步：参数组 2200 的 13-28</summary>
Public Class Frm_Sync : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2200, 13, 16)
    End Sub
End Class

''' <summary>发电机设置：参数组 2400 全部</summary>
Public Class Frm_Gen : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2400, 0, 17)
    End Sub
End Class

''' <summary>定时开停机设置：参数组 2800 全部</summary>
Public Class Frm_StartStop : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2800, 0, 28)
    End Sub
End Class

''' <summary>负载设置：参数组 2600 全部</summary>
Public Class Frm_Load : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2600, 0, 23)
    End Sub
End Class

''' <summary>输入口：参数组 3000 全部（偶数项为输入口 1-8 的功能）</summary>
Public Class Frm_Input : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_3000, 0, 24)
    End Sub

    Public Overrides Sub Linguister()
        MyBase.Linguister()
        ' 功能项旁显示功能名称
        For k = 0 To 14 Step 2
            Rows(k).CView = GetDisplayStr(Input_C, Input_TW, Input_E, Item(k).IndataValue)
        Next
    End Sub
End Class

''' <summary>模块设置：参数组 3400 的 0-4</summary>
Public Class Frm_Module : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_3400, 0, 5)
    End Sub
End Class

''' <summary>通信设置：参数组 3400 的 5-13（即 3405 起的通信参数）</summary>
Public Class Frm_Communication : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_3400, 5, 9)
    End Sub
End Class
