Imports NorleNix

''' <summary>
''' 参数组中若干段参数合成的一组（参数对象与原参数组共用，编辑即写回原参数组）
''' </summary>
Public Class ConfigRange
    Public Property ConfigList As New List(Of Config)
    ''' <summary>
    ''' ranges holds start/count pairs taken in order, so New ConfigRange(b, 6, 7, 29, 11) appends
    ''' entries 6-12 and then 29-39, 18 in all. An odd number of arguments fails at ranges(r + 1). A
    ''' pair running past the end of block.ConfigList makes GetRange throw. Passing no pairs leaves
    ''' the list empty.
    ''' </summary>
    Public Sub New(ByVal block As BigConfig, ByVal ParamArray ranges() As Integer)
        For r = 0 To ranges.Length - 1 Step 2
            ConfigList.AddRange(block.ConfigList.GetRange(ranges(r), ranges(r + 1)))
        Next
    End Sub
End Class

''' <summary>
''' 参数名称：取自同一寄存器表（HAT821SI 的 Mod_Enum_821SI）中该地址的成员名；无名称的参数显示地址
''' </summary>
Public Module SettingNames
    ''' <summary>
    ''' Each array is indexed by offset from its group's base address, so name N belongs to
    ''' parameter base + N. The "保留N" entries keep reserved places, and their number matches their
    ''' index. Names_2000 has 37 entries, covering offsets 0-36.
    ''' </summary>
    Public ReadOnly Names_2000() As String = {"S1电压正常延时时间", "S1电压异常延时时间", "S2电压正常延时时间", "S2电压异常延时时间", "保留4", "保留5",
        "主用设置", "系统类型设置", "交流供电模式", "电压互感器使能", "电压互感器初级电压", "电压互感器次级电压", "额定电压",
        "电压过高使能", "电压过高阈值", "电压过高返回阈值", "保留16", "电压过低使能", "电压过低阈值", "电压过低返回阈值", "保留20",
        "额定频率", "过频使能", "过频阈值", "过频返回阈值", "保留25", "欠频使能", "欠频阈值", "欠频返回阈值", "保留29", "保留30",
        "逆相序监测使能", "保留32", "缺相电流检测", "缺相电流检测设置值", "缺相电流检测返回值", "保留36"}
    Public ReadOnly Names_2200() As String = {"合分闸时间固定使能", "合闸时间", "分闸时间", "开关转换间隔", "自投自复设置", "保留5", "保留6", "保留7",
        "强制分断动作", "合闸持续输出使能", "过载解除延时", "并联模式设置", "同步电压差使能", "同步电压差", "同步频率差", "同步相位差",
        "同步失败报警动作", "同步失败后强制转换", "同步失败延时", "同步合分闸检测时间", "开关重合闸使能", "自复等待时间", "起始时间时",
        "起始时间分", "开关供电类型", "开关交流供电电压下限", "开关交流供电电压上限", "停止时间时", "停止时间分", "同步保持时间"}
    Public ReadOnly Names_2400() As String = {"发电机组开机延时时间", "发电机组停止延时时间"}
    Public ReadOnly Names_2600() As String = {"定时开机使能设置", "定时开机帯载设置", "定时开机循环选择", "定时开机每月_日设置", "定时开机每周_设置",
        "定时开机时间小时", "定时开机时间分钟", "定时开机运行时间", "定时开机月选择", "保留9", "保留10", "保留11", "保留12", "保留13", "保留14",
        "定时不开机月选择", "不开机使能设置", "不开机循环选择", "不开机每月_日设置", "不开机每周_设置", "不开机时间小时", "不开机时间分钟", "不开机持续时间"}
    Public ReadOnly Names_2800() As String = {"电流监测使能", "电流互感器变比", "S1满载电流", "S2满载电流", "S1最大有功功率", "S2最大有功功率",
        "过流保护使能", "过载电流", "过流保护动作", "过流延时类型选择", "定时延时设置_延时值", "反时限延时设置_延时倍率", "电梯控制使能", "电梯延时",
        "过负荷闭锁", "QTIE跳闸", "保留16", "非重要负载NEL跳闸使能", "NEL过功率跳闸1设置值", "NEL过功率跳闸1延时", "NEL过功率跳闸2设置值",
        "NEL过功率跳闸2延时", "NEL过功率返回使能", "NEL过功率返回设置值", "NEL过功率返回延时", "非重要负载NEL个数", "市电带载时NEL使能",
        "保留27", "保留28", "保留29", "接地电流检测使能", "接地电流故障设置值", "接地电流故障返回值", "接地电流故障延时值", "接地故障报警动作",
        "S1负荷自动卸载设置使能", "S1卸载门限值", "保留37", "S1卸载延时", "S2负荷自动卸载设置使能", "S2卸载门限值", "保留41", "S2卸载延时",
        "S1负荷恢复带载设置使能", "S1带载门限值", "保留45", "S1带载延时", "S2负荷恢复带载设置使能", "S2带载门限值", "保留49"}
    Public ReadOnly Names_3000() As String = {"可编程输入口1设置", "输入口1有效类型", "可编程输入口2设置", "输入口2有效类型", "可编程输入口3设置", "输入口3有效类型",
        "可编程输入口4设置", "输入口4有效类型", "可编程输入口5设置", "输入口5有效类型", "可编程输入口6设置", "输入口6有效类型",
        "可编程输入口7设置", "输入口7有效类型", "可编程输入口8设置", "输入口8有效类型", "可编程输入口9设置", "输入口9有效类型",
        "可编程输入口10设置", "输入口10有效类型", "可编程输入口11设置", "输入口11有效类型", "可编程输入口12设置", "输入口12有效类型"}
    Public ReadOnly Names_3400() As String = {"模块上电模式", "模块地址", "语言选择", "口令设置", "保留4", "通信口1波特率", "通信口1停止位", "通信口1奇偶校验",
        "通信口2波特率", "通信口2停止位", "通信口2奇偶校验", "保留11", "通信口1遥调遥控使能", "通信口2遥调遥控使能", "保留14"}

    ''' <summary>names 中 first 起 count 个，不足部分为 Nothing（显示地址）</summary>
    Public Function Part(ByVal names() As String, ByVal first As Integer, ByVal count As Integer) As String()
        ' count slots are allocated first and only indexes inside names are copied. So
        ' Part(Names_2000, 29, 11) fills 8 names for offsets 29-36 and leaves the last 3 slots
        ' Nothing. A count of 0 gives an empty array.
        Dim r(count - 1) As String
        For k = 0 To count - 1
            If first + k < names.Length Then r(k) = names(first + k)
        Next
        Return r
    End Function
End Module

'交流设置 - 选项：主用、系统类型、供电模式、互感器、额定电压及其余选项（2029-2039）
Public Class Frm_GenAC_Option : Inherits Frm_ConfigRows
    Public Sub New()
        ' The ConfigRange holds 18 entries, and the name slices are concatenated in the same
        ' order, so row k's name matches ConfigList(k). Rows 0-6 are offsets 6-12, and rows 7-17
        ' are offsets 29-39.
        MyBase.New(New ConfigRange(BigConfig_2000, 6, 7, 29, 11), 0, 18,
                   Part(Names_2000, 6, 7).Concat(Part(Names_2000, 29, 11)).ToArray(),
                   Part(Names_2000, 6, 7).Concat(Part(Names_2000, 29, 11)).ToArray())
    End Sub
End Class

'交流设置 - 延时（2000-2005）
Public Class Frm_Delay : Inherits Frm_ConfigRows
    Public Sub New()
        ' Offsets 0-5 cover the four S1/S2 delay times plus two reserved places.
        MyBase.New(BigConfig_2000, 0, 6, Part(Names_2000, 0, 6), Part(Names_2000, 0, 6))
    End Sub
End Class

'交流设置 - 频率（2021-2028）
Public Class Frm_GenAC_Frequency : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2000, 21, 8, Part(Names_2000, 21, 8), Part(Names_2000, 21, 8))
    End Sub
End Class

'开关设置（2200 参数组）
Public Class Frm_ATS : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2200, 0, 29, Names_2200, Names_2200)
    End Sub
End Class

'同步：并联模式及同步参数（2211-2219）
Public Class Frm_Sync : Inherits Frm_ConfigRows
    Public Sub New()
        ' Offsets 11-19 run from 并联模式设置 to 同步合分闸检测时间; Frm_ATS also shows these parameters.
        MyBase.New(BigConfig_2200, 11, 9, Part(Names_2200, 11, 9), Part(Names_2200, 11, 9))
    End Sub
End Class

'发电机设置（2400 参数组）
Public Class Frm_Gen : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2400, 0, 17, Names_2400, Names_2400)
    End Sub
End Class

'定时开停机设置（2600 参数组）
Public Class Frm_StartStop : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2600, 0, 23, Names_2600, Names_2600)
    End Sub
End Class

'负载设置（2800 参数组）
Public Class Frm_Load : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2800, 0, 50, Names_2800, Names_2800)
    End Sub
End Class

'可编程输入设置（3000 参数组）
Public Class Frm_Input : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_3000, 0, 24, Names_3000, Names_3000)
    End Sub
End Class

'模块设置（3400-3414）
Public Class Frm_Module : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_3400, 0, 15, Names_3400, Names_3400)
    End Sub
End Class

'通讯设置（3405 起 9 个）
Public Class Frm_Communication : Inherits Frm_ConfigRows
    Public Sub New()
        ' The block's offset 0 pairs with Names_3400(5), so the name slice is shifted by 5 to stay
        ' aligned with the parameters.
        MyBase.New(BigConfig_Communication_3405, 0, 9, Part(Names_3400, 5, 9), Part(Names_3400, 5, 9))
    End Sub
End Class

'冗余控制设置（6000 参数组）
Public Class Frm_Redundancy : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_6000, 0, 3)
    End Sub
End Class

'负载合分闸控制：逐级投切控制参数（4000-4019）
Public Class Frm_LoadCtr : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_4000, 0, 20)
    End Sub
End Class

''' <summary>
''' 扩展输出模块设置：4800 参数组每个模块 40 个参数，Tag 为模块号（0 起）
''' </summary>
Public Class Frm_ExtendOutput : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_4800, 0, 40)
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        ' Val reads the leading number of Tag, so Tag "2" gives First = 80 and parameters 80-119,
        ' while non-numeric text yields module 0. First is set before MyBase.OnLoad so that the
        ' base load handling already sees this module's offset.
        First = CInt(Val(Tag)) * 40
        MyBase.OnLoad(e)
    End Sub
End Class
