Imports NorleNix

' 模块配置各设置窗口：按参数组及序号列出参数（Frm_Words），行名取 HAT821SI 同一地址的参数名，
' 没有参数名的显示寄存器地址。

''' <summary>参数名（与 HAT821SI 同一地址的参数名）</summary>
Public Module Names_820
    ''' <summary>
    ''' Each array position is a register offset within its parameter group, so the empty strings
    ''' keep the places of offsets that have no name and must stay. Pick reads these arrays by the
    ''' same offsets.
    ''' </summary>
    Public Config_2000_C() As String = {"S1电压正常延时时间", "S1电压异常延时时间", "S2电压正常延时时间", "S2电压异常延时时间", "", "",
        "主用设置", "系统类型设置", "交流供电模式", "电压互感器使能", "电压互感器初级电压", "电压互感器次级电压", "额定电压",
        "电压过高使能", "电压过高阈值", "电压过高返回阈值", "", "电压过低使能", "电压过低阈值", "电压过低返回阈值", "",
        "额定频率", "过频使能", "过频阈值", "过频返回阈值", "", "欠频使能", "欠频阈值", "欠频返回阈值", "", "", "逆相序监测使能", ""}
    Public Config_2200_C() As String = {"合分闸时间固定使能", "合闸时间", "分闸时间", "开关转换间隔", "自投自复设置", "", "", "",
        "强制分断动作", "合闸持续输出使能", "过载解除延时", "并联模式设置", "同步电压差使能", "同步电压差", "同步频率差", "同步相位差",
        "同步失败报警动作", "同步失败后强制转换", "同步失败延时", "同步合分闸检测时间", "开关重合闸使能", "自复等待时间",
        "起始时间时", "起始时间分", "开关供电类型", "开关交流供电电压下限", "开关交流供电电压上限"}
    Public Config_2600_Run_C() As String = {"定时开机使能设置", "定时开机帯载设置", "定时开机循环选择", "定时开机每月_日设置", "定时开机每周_设置",
        "定时开机时间小时", "定时开机时间分钟", "定时开机运行时间", "定时开机月选择"}
    Public Config_2600_NotRun_C() As String = {"定时不开机月选择", "不开机使能设置", "不开机循环选择", "不开机每月_日设置", "不开机每周_设置",
        "不开机时间小时", "不开机时间分钟", "不开机持续时间"}
    Public Config_3400_C() As String = {"模块上电模式", "模块地址", "语言选择", "口令设置", "", "通信口1波特率", "通信口1停止位", "通信口1奇偶校验",
        "通信口2波特率", "通信口2停止位", "通信口2奇偶校验", "", "通信口1遥调遥控使能", "通信口2遥调遥控使能", ""}

    ''' <summary>names 中按 index 取出各行参数名</summary>
    Public Function Pick(ByVal names() As String, ByVal index() As Integer, Optional ByVal offset As Integer = 0) As String()
        ' Row k takes names(index(k) - offset). Any index that falls outside the array gives an
        ' empty name instead of throwing. For example, with offset -5, index 0 reads names(5).
        Return index.Select(Function(i) If(i - offset >= 0 And i - offset < names.Length, names(i - offset), "")).ToArray()
    End Function
End Module

''' <summary>模块设置：3400 参数组（通信参数见 Frm_Communication，描述字符串见 Config_string）</summary>
Public Class Frm_Module
    Inherits Frm_Words
    ''' <summary>
    ''' Entries 4, 11 and 14 of Config_3400_C are empty strings, so these rows are passed empty
    ''' names.
    ''' </summary>
    Private Shared ReadOnly Idx() As Integer = {0, 1, 2, 3, 4, 11, 14}
    Public Sub New()
        MyBase.New(BigConfig_3400, Idx, Pick(Config_3400_C, Idx), Pick(Config_3400_C, Idx))
    End Sub
End Class

''' <summary>交流设置-延时：2000 参数组 0-5</summary>
Public Class Frm_Delay
    Inherits Frm_Words
    Private Shared ReadOnly Idx() As Integer = Range(0, 6)
    Public Sub New()
        MyBase.New(BigConfig_2000, Idx, Pick(Config_2000_C, Idx), Pick(Config_2000_C, Idx))
    End Sub
End Class

''' <summary>交流设置-选项：2000 参数组 6-8、30-32</summary>
Public Class Frm_GenAC_Option
    Inherits Frm_Words
    Private Shared ReadOnly Idx() As Integer = {6, 7, 8, 30, 31, 32}
    Public Sub New()
        MyBase.New(BigConfig_2000, Idx, Pick(Config_2000_C, Idx), Pick(Config_2000_C, Idx))
    End Sub
End Class

''' <summary>交流设置-频率：2000 参数组 21-29</summary>
Public Class Frm_GenAC_Frequency
    Inherits Frm_Words
    Private Shared ReadOnly Idx() As Integer = Range(21, 9)
    Public Sub New()
        MyBase.New(BigConfig_2000, Idx, Pick(Config_2000_C, Idx), Pick(Config_2000_C, Idx))
    End Sub
End Class

''' <summary>开关设置：2200 参数组（同步参数 11-19 见 Frm_Sync）</summary>
Public Class Frm_ATS
    Inherits Frm_Words
    ''' <summary>
    ''' Offsets 11-19 are left out here because Frm_Sync shows them. Config_2200_C has 27 entries,
    ''' so Pick gives an empty name to any index of 27 or more.
    ''' </summary>
    Private Shared ReadOnly Idx() As Integer = Range(0, 11).Concat(Range(20, 13)).ToArray()
    Public Sub New()
        MyBase.New(BigConfig_2200, Idx, Pick(Config_2200_C, Idx), Pick(Config_2200_C, Idx))
    End Sub
End Class

''' <summary>同步设置（HAT820S）：2200 参数组 11-19</summary>
Public Class Frm_Sync
    Inherits Frm_Words
    Private Shared ReadOnly Idx() As Integer = Range(11, 9)
    Public Sub New()
        MyBase.New(BigConfig_2200, Idx, Pick(Config_2200_C, Idx), Pick(Config_2200_C, Idx))
    End Sub
End Class

''' <summary>发电机设置：2400 参数组</summary>
Public Class Frm_Gen
    Inherits Frm_Words
    Public Sub New()
        ' No names are passed. The row list spans the group's whole ConfigList, counted when the
        ' form is constructed.
        MyBase.New(BigConfig_2400, Range(0, BigConfig_2400.ConfigList.Count))
    End Sub
End Class

''' <summary>定时开机1：2600 参数组 0-8</summary>
Public Class Frm_StartStop
    Inherits Frm_Words
    Public Sub New()
        ' The name array is passed as it stands rather than through Pick, so its order must match
        ' the rows one for one.
        MyBase.New(BigConfig_2600, Range(0, 9), Config_2600_Run_C, Config_2600_Run_C)
    End Sub
End Class

''' <summary>
''' 定时开机2-7：Tag 0-5 选第几组，每组 9 个参数，自 2600 参数组 24 起（24、33 … 69）
''' </summary>
Public Class Frm_Start
    Inherits Frm_Words
    Public Sub New()
        MyBase.New(BigConfig_2600, Range(0, 9), Config_2600_Run_C, Config_2600_Run_C)
    End Sub
    ''' <summary>
    ''' Row k maps to entry 24 + 9 * Tag + k. For example, Tag "2" gives entries 42 to 50. Val reads
    ''' a non-numeric Tag as 0, which selects the first group at 24.
    ''' </summary>
    Protected Overrides Function WordIndex(ByVal k As Integer) As Integer
        Return 24 + 9 * CInt(Val(CStr(Tag))) + k
    End Function
End Class

''' <summary>定时不开机：2600 参数组 15-22</summary>
Public Class Frm_Stop
    Inherits Frm_Words
    Public Sub New()
        ' The eight entries of Config_2600_NotRun_C name these rows in order, as passed without
        ' Pick.
        MyBase.New(BigConfig_2600, Range(15, 8), Config_2600_NotRun_C, Config_2600_NotRun_C)
    End Sub
End Class

''' <summary>负载设置：2800 参数组</summary>
Public Class Frm_Load
    Inherits Frm_Words
    Public Sub New()
        MyBase.New(BigConfig_2800, Range(0, BigConfig_2800.ConfigList.Count))
    End Sub
End Class

''' <summary>
''' 输入口：3000 参数组，每个输入口两个参数：功能（Input 表）、有效类型（Input_Type 表）
''' </summary>
Public Class Frm_Input
    Inherits Frm_Words
    Public Sub New()
        MyBase.New(BigConfig_3000, Range(0, BigConfig_3000.ConfigList.Count))
        ' Rows alternate by offset: even offsets use the function list and odd offsets use the
        ' active-type list. The row order must therefore keep each input's two entries together.
        For k = 0 To Rows.Count - 1
            If k Mod 2 = 0 Then
                SetView(k, Input_C, Input_TW, Input_E)
            Else
                SetView(k, Input_Type_C, Input_Type_TW, Input_Type_E)
            End If
        Next
    End Sub
End Class

''' <summary>
''' 输出口：3200 参数组 0-23，每个输出口两个参数：有效类型（OutputAv 表）、功能（Output 表）；
''' 24 起为自定义组合输出（Frm_Out_Relay_Com）
''' </summary>
Public Class Frm_Output
    Inherits Frm_Words
    Public Sub New()
        ' Only entries 0-23 are listed here. The entries from 24 on belong to the combined outputs
        ' that Frm_Out_Relay_Com edits.
        MyBase.New(BigConfig_3200, Range(0, 24))
        For k = 0 To Rows.Count - 1
            ' Even offsets take the active-state list and odd offsets take the function list, the
            ' reverse of Frm_Input. This matches Frm_Out_Relay_Com, where each active-state entry
            ' sits one below its source.
            If k Mod 2 = 0 Then
                SetView(k, OutputAv_C, OutputAv_TW, OutputAv_E)
            Else
                SetView(k, Output_C, Output_TW, Output_E)
            End If
        Next
    End Sub
End Class
